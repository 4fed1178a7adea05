' Moves the wizard's settings between its controls and .zc4rtd configuration files: saving writes
' one key per control into section sezMain through INI_SCRIVI, and the two loading routines read
' the same keys back through INI_LEGGI, one from a file the user picks and one from default_ini.
' Each combo box is stored by encodeCmb as its item text and selected index joined by a comma, and
' decodeCmb restores it from the index alone. After a user load, and when the test button is
' pressed, the shared stato value is set and nuovaTab is called. setUnsignedLong splits a 64-bit
' value into two 16-bit words of an Integer array.
Imports EasyZC4RTD.Controlli
Imports System.IO

'''<summary>Questa classe ha il compito di effettuare un wizard di
''' configurazione dello strumento passo per passo che alla fine dovrà
''' creare il file di configurazione.
''' </summary>
Partial Public Class Procedura_guidata
    Inherits System.Windows.Forms.Form

    ' Parametri di default INI file

    ' variabili temporanee per creare il mio file di configurazione

    ' variabili temporanee per memorizzare i contenuti di alcuni controlli
    ' stranamente non sono accessibili dopo
    ' PER IL LED ABBIAMO OTTENUTO UN FUNZIONAMENTO PARZIALE

#Region " Gestione eventi del Wizard"
    '''<summary>Salva configurazione verso file ini</summary>
    Private Sub btnSaveCfgFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCfgFile.Click
        ' The keys go to a new empty temporary file, which replaces the chosen file only once every
        ' key is written: no key from an earlier file with the same name survives, and a failed
        ' save leaves that file as it was.
        Dim myCfgFile As String = Path.GetTempFileName()
        ' The Finally deletes the temporary file on every path through this Try: after a copy,
        ' after a cancelled dialog and after any exception.
        Try
            Dim sf As New SaveFileDialog
            sf.Title = My.Resources.SelSaveFile
            sf.InitialDirectory = wkdir
            sf.Filter = "(*.zc4rtd) | *.zc4rtd"
            ' Nothing is written unless the user confirms with OK; cancelling only leaves the
            ' empty temporary file for the Finally to remove.
            If sf.ShowDialog() = DialogResult.OK Then

                ' SEZIONE MODBUS
                INI_SCRIVI(myCfgFile, sezMain, KeyInputType1, encodeCmb(ComboBoxTipo1))
                ' The digit at the end of each key and control name is the input number, and key
                ' and control must pair up the same way in the loading routines, or a value is
                ' restored into the wrong input.
                INI_SCRIVI(myCfgFile, sezMain, KeyInputType2, encodeCmb(ComboBoxTipo2))
                INI_SCRIVI(myCfgFile, sezMain, KeyInputType3, encodeCmb(ComboBoxTipo3))
                INI_SCRIVI(myCfgFile, sezMain, KeyInputType4, encodeCmb(ComboBoxTipo4))

                INI_SCRIVI(myCfgFile, sezMain, KeyUnit1, encodeCmb(ComboBoxUnitaMisura1))
                INI_SCRIVI(myCfgFile, sezMain, KeyUnit2, encodeCmb(ComboBoxUnitaMisura2))
                INI_SCRIVI(myCfgFile, sezMain, KeyUnit3, encodeCmb(ComboBoxUnitaMisura3))
                INI_SCRIVI(myCfgFile, sezMain, KeyUnit4, encodeCmb(ComboBoxUnitaMisura4))

                INI_SCRIVI(myCfgFile, sezMain, KeyThirdWireCompensation1, encodeCmb(ComboBoxCompensazioneTerzoFilo1))
                INI_SCRIVI(myCfgFile, sezMain, KeyThirdWireCompensation2, encodeCmb(ComboBoxCompensazioneTerzoFilo2))
                INI_SCRIVI(myCfgFile, sezMain, KeyThirdWireCompensation3, encodeCmb(ComboBoxCompensazioneTerzoFilo3))
                INI_SCRIVI(myCfgFile, sezMain, KeyThirdWireCompensation4, encodeCmb(ComboBoxCompensazioneTerzoFilo4))

                INI_SCRIVI(myCfgFile, sezMain, KeyFrequency1, encodeCmb(ComboBoxReiezioneFreqRete1))
                INI_SCRIVI(myCfgFile, sezMain, KeyFrequency2, encodeCmb(ComboBoxReiezioneFreqRete2))
                INI_SCRIVI(myCfgFile, sezMain, KeyFrequency3, encodeCmb(ComboBoxReiezioneFreqRete3))
                INI_SCRIVI(myCfgFile, sezMain, KeyFrequency4, encodeCmb(ComboBoxReiezioneFreqRete4))

                INI_SCRIVI(myCfgFile, sezMain, KeyFilter1, encodeCmb(ComboBoxFiltraggio1))
                INI_SCRIVI(myCfgFile, sezMain, KeyFilter2, encodeCmb(ComboBoxFiltraggio2))
                INI_SCRIVI(myCfgFile, sezMain, KeyFilter3, encodeCmb(ComboBoxFiltraggio3))
                INI_SCRIVI(myCfgFile, sezMain, KeyFilter4, encodeCmb(ComboBoxFiltraggio4))

                ' SEZIONE FAIL
                INI_SCRIVI(myCfgFile, sezMain, KeyFailLed1, LedFail1)
                ' LedFail1 to LedFail4 are written as they stand, not through encodeCmb, so these
                ' four keys do not follow the text,index format.
                INI_SCRIVI(myCfgFile, sezMain, KeyFailLed2, LedFail2)
                INI_SCRIVI(myCfgFile, sezMain, KeyFailLed3, LedFail3)
                INI_SCRIVI(myCfgFile, sezMain, KeyFailLed4, LedFail4)

                INI_SCRIVI(myCfgFile, sezMain, KeyFailAction1, encodeCmb(ComboBoxComportamentoGuasto1))
                INI_SCRIVI(myCfgFile, sezMain, KeyFailAction2, encodeCmb(ComboBoxComportamentoGuasto2))
                INI_SCRIVI(myCfgFile, sezMain, KeyFailAction3, encodeCmb(ComboBoxComportamentoGuasto3))
                INI_SCRIVI(myCfgFile, sezMain, KeyFailAction4, encodeCmb(ComboBoxComportamentoGuasto4))

                ' NumericUpDown values are written as text; loading assigns that text back to
                ' Value, so it must fall between the control's Minimum and Maximum or the
                ' assignment throws.
                INI_SCRIVI(myCfgFile, sezMain, KeyFailVault1, NumericUpDownForzaturaVal1.Value)
                INI_SCRIVI(myCfgFile, sezMain, KeyFailVault2, NumericUpDownForzaturaVal2.Value)
                INI_SCRIVI(myCfgFile, sezMain, KeyFailVault3, NumericUpDownForzaturaVal3.Value)
                INI_SCRIVI(myCfgFile, sezMain, KeyFailVault4, NumericUpDownForzaturaVal4.Value)

                ' The Modbus keys come last here but are the first ones both loading routines
                ' read.
                INI_SCRIVI(myCfgFile, sezMain, keyModConfiguration, encodeCmb(cmbMBon))
                INI_SCRIVI(myCfgFile, sezMain, keyModAddr, NumericUpDownModbusNewAddr.Value)
                INI_SCRIVI(myCfgFile, sezMain, keyModBaud, encodeCmb(ComboBoxNewBaud))

                ' Overwrite is True, so an existing file at the chosen path is replaced.
                File.Copy(myCfgFile, sf.FileName, True)
            End If
        Catch ex As Exception
            ' Any failure in the dialog, a key write or the copy ends here; the chosen file is
            ' touched only by the copy.
            visualizzaMsgErrore(My.Resources.ErrSaveFile, ex)
        Finally
            File.Delete(myCfgFile)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the stored form of a combo choice: item text, a comma, then SelectedIndex. With items
    ''' A, B, C and B selected, it gives "B,1". With nothing selected, SelectedIndex is -1 and
    ''' Items(-1) throws, which the caller's Catch reports.
    ''' </summary>
    Private Function encodeCmb(ByRef c As ComboBox) As String
        Return CStr(c.Items(c.SelectedIndex)) & "," & String.Format("{0}", c.SelectedIndex)
    End Function

    Private Sub decodeCmb(ByRef c As ComboBox, ByVal s As String)
        ' Only the text after the first comma is kept, so "B,1" gives "1". The item text is
        ' ignored, and a saved file restores the same choices only while the list order matches
        ' the one at save time. Text with no comma makes IndexOf return -1, so the whole string is
        ' taken.
        Dim IndexStr As String = s.Substring(s.IndexOf(",") + 1)
        ' The string is converted to Integer implicitly. Text that is not a number throws, and so
        ' does an index outside the item list; the calling routine's Catch handles both.
        c.SelectedIndex = IndexStr
    End Sub

    '''<summary>Carica configurazione da file ini</summary>
    Private Sub btnLoadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadFile.Click
        Try
            ' carico file di configurazione
            Dim ofd As New OpenFileDialog
            ' CheckFileExists makes the dialog refuse names that do not exist, so only an existing
            ' file's path reaches the reads below.
            ofd.CheckFileExists = True
            ofd.Multiselect = False
            ofd.Title = My.Resources.SelLoadFile
            ofd.InitialDirectory = wkdir
            ofd.Filter = "(*.zc4rtd) | *.zc4rtd"
            If ofd.ShowDialog = DialogResult.OK Then
                Dim myCfgFile As String = ofd.FileName


                ' Controls are filled one after another with no rollback. If a read or conversion
                ' fails, the controls already set keep their new values and the rest keep their
                ' old ones.
                decodeCmb(cmbMBon, INI_LEGGI(myCfgFile, sezMain, keyModConfiguration, ""))
                NumericUpDownModbusNewAddr.Value = INI_LEGGI(myCfgFile, sezMain, keyModAddr, "")
                decodeCmb(ComboBoxNewBaud, INI_LEGGI(myCfgFile, sezMain, keyModBaud, ""))

                decodeCmb(ComboBoxTipo1, INI_LEGGI(myCfgFile, sezMain, KeyInputType1, ""))
                decodeCmb(ComboBoxTipo2, INI_LEGGI(myCfgFile, sezMain, KeyInputType2, ""))
                decodeCmb(ComboBoxTipo3, INI_LEGGI(myCfgFile, sezMain, KeyInputType3, ""))
                decodeCmb(ComboBoxTipo4, INI_LEGGI(myCfgFile, sezMain, KeyInputType4, ""))

                decodeCmb(ComboBoxUnitaMisura1, INI_LEGGI(myCfgFile, sezMain, KeyUnit1, ""))
                decodeCmb(ComboBoxUnitaMisura2, INI_LEGGI(myCfgFile, sezMain, KeyUnit2, ""))
                decodeCmb(ComboBoxUnitaMisura3, INI_LEGGI(myCfgFile, sezMain, KeyUnit3, ""))
                decodeCmb(ComboBoxUnitaMisura4, INI_LEGGI(myCfgFile, sezMain, KeyUnit4, ""))

                decodeCmb(ComboBoxCompensazioneTerzoFilo1, INI_LEGGI(myCfgFile, sezMain, KeyThirdWireCompensation1, ""))
                decodeCmb(ComboBoxCompensazioneTerzoFilo2, INI_LEGGI(myCfgFile, sezMain, KeyThirdWireCompensation2, ""))
                decodeCmb(ComboBoxCompensazioneTerzoFilo3, INI_LEGGI(myCfgFile, sezMain, KeyThirdWireCompensation3, ""))
                decodeCmb(ComboBoxCompensazioneTerzoFilo4, INI_LEGGI(myCfgFile, sezMain, KeyThirdWireCompensation4, ""))

                decodeCmb(ComboBoxReiezioneFreqRete1, INI_LEGGI(myCfgFile, sezMain, KeyFrequency1, ""))
                decodeCmb(ComboBoxReiezioneFreqRete2, INI_LEGGI(myCfgFile, sezMain, KeyFrequency2, ""))
                decodeCmb(ComboBoxReiezioneFreqRete3, INI_LEGGI(myCfgFile, sezMain, KeyFrequency3, ""))
                decodeCmb(ComboBoxReiezioneFreqRete4, INI_LEGGI(myCfgFile, sezMain, KeyFrequency4, ""))

                decodeCmb(ComboBoxFiltraggio1, INI_LEGGI(myCfgFile, sezMain, KeyFilter1, ""))
                decodeCmb(ComboBoxFiltraggio2, INI_LEGGI(myCfgFile, sezMain, KeyFilter2, ""))
                decodeCmb(ComboBoxFiltraggio3, INI_LEGGI(myCfgFile, sezMain, KeyFilter3, ""))
                decodeCmb(ComboBoxFiltraggio4, INI_LEGGI(myCfgFile, sezMain, KeyFilter4, ""))

                decodeCmb(ComboBoxComportamentoGuasto1, INI_LEGGI(myCfgFile, sezMain, KeyFailAction1, ""))
                decodeCmb(ComboBoxComportamentoGuasto2, INI_LEGGI(myCfgFile, sezMain, KeyFailAction2, ""))
                decodeCmb(ComboBoxComportamentoGuasto3, INI_LEGGI(myCfgFile, sezMain, KeyFailAction3, ""))
                decodeCmb(ComboBoxComportamentoGuasto4, INI_LEGGI(myCfgFile, sezMain, KeyFailAction4, ""))

                NumericUpDownForzaturaVal1.Value = INI_LEGGI(myCfgFile, sezMain, KeyFailVault1, "")
                NumericUpDownForzaturaVal2.Value = INI_LEGGI(myCfgFile, sezMain, KeyFailVault2, "")
                NumericUpDownForzaturaVal3.Value = INI_LEGGI(myCfgFile, sezMain, KeyFailVault3, "")
                NumericUpDownForzaturaVal4.Value = INI_LEGGI(myCfgFile, sezMain, KeyFailVault4, "")

                ' Page state 9 is set before nuovaTab is called, so nuovaTab works from that state
                ' rather than from the step the user was on.
                stato = 9 ' per riattivare opzione della pagine
                nuovaTab()

                ' These two settings come after nuovaTab, so they hold whatever nuovaTab did to
                ' the navigation buttons.
                btnIndietro.Enabled = True ' per non bloccarsi alle prime 2 pagine
                btnAvanti.Enabled = False  ' per bloccarsi subito alla fine

            End If
        Catch ex As Exception
            ' A failure while reading leaves stato and the buttons unchanged, because those are
            ' only changed after every key has been read.
            visualizzaMsgErrore(My.Resources.ErrLoadFile, ex)
        End Try
    End Sub

    '''<summary>Carica solo impostazioni di default da file ini</summary>
    Private Sub loadCfgDefFromFile()
        ' Reads the same keys as the load button, but from default_ini. There is no dialog, and
        ' stato, the page and the navigation buttons are left alone.
        Try
            ' carico file di configurazione
            Dim myCfgFile As String = default_ini


            decodeCmb(cmbMBon, INI_LEGGI(myCfgFile, sezMain, keyModConfiguration, ""))
            NumericUpDownModbusNewAddr.Value = INI_LEGGI(myCfgFile, sezMain, keyModAddr, "")
            decodeCmb(ComboBoxNewBaud, INI_LEGGI(myCfgFile, sezMain, keyModBaud, ""))

            decodeCmb(ComboBoxTipo1, INI_LEGGI(myCfgFile, sezMain, KeyInputType1, ""))
            decodeCmb(ComboBoxTipo2, INI_LEGGI(myCfgFile, sezMain, KeyInputType2, ""))
            decodeCmb(ComboBoxTipo3, INI_LEGGI(myCfgFile, sezMain, KeyInputType3, ""))
            decodeCmb(ComboBoxTipo4, INI_LEGGI(myCfgFile, sezMain, KeyInputType4, ""))

            decodeCmb(ComboBoxUnitaMisura1, INI_LEGGI(myCfgFile, sezMain, KeyUnit1, ""))
            decodeCmb(ComboBoxUnitaMisura2, INI_LEGGI(myCfgFile, sezMain, KeyUnit2, ""))
            decodeCmb(ComboBoxUnitaMisura3, INI_LEGGI(myCfgFile, sezMain, KeyUnit3, ""))
            decodeCmb(ComboBoxUnitaMisura4, INI_LEGGI(myCfgFile, sezMain, KeyUnit4, ""))

            decodeCmb(ComboBoxCompensazioneTerzoFilo1, INI_LEGGI(myCfgFile, sezMain, KeyThirdWireCompensation1, ""))
            decodeCmb(ComboBoxCompensazioneTerzoFilo2, INI_LEGGI(myCfgFile, sezMain, KeyThirdWireCompensation2, ""))
            decodeCmb(ComboBoxCompensazioneTerzoFilo3, INI_LEGGI(myCfgFile, sezMain, KeyThirdWireCompensation3, ""))
            decodeCmb(ComboBoxCompensazioneTerzoFilo4, INI_LEGGI(myCfgFile, sezMain, KeyThirdWireCompensation4, ""))

            decodeCmb(ComboBoxReiezioneFreqRete1, INI_LEGGI(myCfgFile, sezMain, KeyFrequency1, ""))
            decodeCmb(ComboBoxReiezioneFreqRete2, INI_LEGGI(myCfgFile, sezMain, KeyFrequency2, ""))
            decodeCmb(ComboBoxReiezioneFreqRete3, INI_LEGGI(myCfgFile, sezMain, KeyFrequency3, ""))
            decodeCmb(ComboBoxReiezioneFreqRete4, INI_LEGGI(myCfgFile, sezMain, KeyFrequency4, ""))

            decodeCmb(ComboBoxFiltraggio1, INI_LEGGI(myCfgFile, sezMain, KeyFilter1, ""))
            decodeCmb(ComboBoxFiltraggio2, INI_LEGGI(myCfgFile, sezMain, KeyFilter2, ""))
            decodeCmb(ComboBoxFiltraggio3, INI_LEGGI(myCfgFile, sezMain, KeyFilter3, ""))
            decodeCmb(ComboBoxFiltraggio4, INI_LEGGI(myCfgFile, sezMain, KeyFilter4, ""))

            decodeCmb(ComboBoxComportamentoGuasto1, INI_LEGGI(myCfgFile, sezMain, KeyFailAction1, ""))
            decodeCmb(ComboBoxComportamentoGuasto2, INI_LEGGI(myCfgFile, sezMain, KeyFailAction2, ""))
            decodeCmb(ComboBoxComportamentoGuasto3, INI_LEGGI(myCfgFile, sezMain, KeyFailAction3, ""))
            decodeCmb(ComboBoxComportamentoGuasto4, INI_LEGGI(myCfgFile, sezMain, KeyFailAction4, ""))

            NumericUpDownForzaturaVal1.Value = INI_LEGGI(myCfgFile, sezMain, KeyFailVault1, "")
            NumericUpDownForzaturaVal2.Value = INI_LEGGI(myCfgFile, sezMain, KeyFailVault2, "")
            NumericUpDownForzaturaVal3.Value = INI_LEGGI(myCfgFile, sezMain, KeyFailVault3, "")
            NumericUpDownForzaturaVal4.Value = INI_LEGGI(myCfgFile, sezMain, KeyFailVault4, "")


        Catch ex As Exception
            ' Errors here get their own message, so a failed defaults load can be told apart from
            ' a failed user load.
            visualizzaMsgErrore(My.Resources.ErrLoadFileDef, ex)
        End Try
    End Sub
#End Region

#Region " Gestione pagina 8 Test Trasduttore"

    Private Sub btnTestCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestCfg.Click
        ' As in the load routine, state 10 is set before nuovaTab, and the two button settings
        ' after it take precedence.
        stato = 10
        nuovaTab()

        btnAvanti.Enabled = False
        btnIndietro.Enabled = True
        ' Timer4 starts only once the state, the page call and the buttons are done.
        Timer4.Start()
    End Sub


#End Region

    ''' <summary>
    ''' Splits v into two 16-bit words, with the high word at ind and the low word at ind+1, so
    ''' reply needs at least ind+2 elements. Example: v = &amp;H12345 gives reply(ind) = 1 and
    ''' reply(ind+1) = &amp;H2345 (9029).
    ''' </summary>
    Private Sub setUnsignedLong(ByRef reply() As Integer, ByVal ind As Integer, ByVal v As ULong)
        ' Integer division by 65536 gives everything above the low 16 bits, with no masking. It is
        ' converted implicitly to Integer, so v must stay below 2^47 or the conversion overflows.
        reply(ind) = v \ &H10000L
        reply(ind + 1) = Convert.ToInt32(v Mod &H10000L)
    End Sub

End Class
