<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Procedura_guidata
    Inherits System.Windows.Forms.Form

    Private cult As String
    Private mode As Integer
    Private flag_test_configurazione As Boolean
    Public inifile As String
    Private ricautComs As String()
    Private ricautIndCom As Integer
    Private ricautBaud As Integer
    Private ricautParity As Integer
    Private ricautAddr As Integer
    Private fw As Integer
    Private components As System.ComponentModel.IContainer

    'Richiesto da Progettazione Windows Form
    'Può essere modificato in Progettazione Windows Form.
    'Non modificarlo nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WorkDirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinguaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformazioniToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControllaAggiornamentoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1 = New EasyZC4RTD.DratefenTabControl()
        Me.TabPage35 = New EasyZC4RTD.DratefenTabPage()
        Me.TabPage30 = New EasyZC4RTD.DratefenTabPage()
        Me.TabPage31 = New EasyZC4RTD.DratefenTabPage()
        Me.TabPage2 = New EasyZC4RTD.DratefenTabPage()
        Me.TabPage3 = New EasyZC4RTD.DratefenTabPage()
        Me.TabPage4 = New EasyZC4RTD.DratefenTabPage()
        Me.TabPage26 = New EasyZC4RTD.DratefenTabPage()
        Me.TabPage27 = New EasyZC4RTD.DratefenTabPage()
        Me.TabPage28 = New EasyZC4RTD.DratefenTabPage()
        Me.TabPage29 = New EasyZC4RTD.DratefenTabPage()
        Me.TabPage33 = New EasyZC4RTD.DratefenTabPage()
        Me.TabPage1 = New EasyZC4RTD.DratefenTabPage()
        Me.TabPage9 = New EasyZC4RTD.DratefenTabPage()
        Me.TabPage5 = New EasyZC4RTD.DratefenTabPage()
        Me.TabPage6 = New EasyZC4RTD.DratefenTabPage()
        Me.TabPage7 = New EasyZC4RTD.DratefenTabPage()
        Me.TabPage8 = New EasyZC4RTD.DratefenTabPage()
        Me.Label_versione = New System.Windows.Forms.Label()
        Me.btnRicercaAut = New System.Windows.Forms.Button()
        Me.btnOffline = New System.Windows.Forms.Button()
        Me.DratefenGroupBox18 = New EasyZC4RTD.DratefenGroupBox()
        Me.btnRicercaMan = New System.Windows.Forms.Button()
        Me.pBarRicercaAut = New System.Windows.Forms.ProgressBar()
        Me.btnStopRicAut = New System.Windows.Forms.Button()
        Me.DratefenGroupBox11 = New EasyZC4RTD.DratefenGroupBox()
        Me.ComboBoxTipo1 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxUnitaMisura1 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxCompensazioneTerzoFilo1 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxReiezioneFreqRete1 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxFiltraggio1 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxComportamentoGuasto1 = New System.Windows.Forms.ComboBox()
        Me.LabelValoreRestituito1 = New System.Windows.Forms.Label()
        Me.NumericUpDownForzaturaVal1 = New System.Windows.Forms.NumericUpDown()
        Me.DratefenGroupBox5 = New EasyZC4RTD.DratefenGroupBox()
        Me.ComboBoxTipo2 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxUnitaMisura2 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxCompensazioneTerzoFilo2 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxReiezioneFreqRete2 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxFiltraggio2 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxComportamentoGuasto2 = New System.Windows.Forms.ComboBox()
        Me.LabelValoreRestituito2 = New System.Windows.Forms.Label()
        Me.NumericUpDownForzaturaVal2 = New System.Windows.Forms.NumericUpDown()
        Me.DratefenGroupBox6 = New EasyZC4RTD.DratefenGroupBox()
        Me.ComboBoxTipo3 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxUnitaMisura3 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxCompensazioneTerzoFilo3 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxReiezioneFreqRete3 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxFiltraggio3 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxComportamentoGuasto3 = New System.Windows.Forms.ComboBox()
        Me.LabelValoreRestituito3 = New System.Windows.Forms.Label()
        Me.NumericUpDownForzaturaVal3 = New System.Windows.Forms.NumericUpDown()
        Me.DratefenGroupBox7 = New EasyZC4RTD.DratefenGroupBox()
        Me.ComboBoxTipo4 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxUnitaMisura4 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxCompensazioneTerzoFilo4 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxReiezioneFreqRete4 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxFiltraggio4 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxComportamentoGuasto4 = New System.Windows.Forms.ComboBox()
        Me.LabelValoreRestituito4 = New System.Windows.Forms.Label()
        Me.NumericUpDownForzaturaVal4 = New System.Windows.Forms.NumericUpDown()
        Me.DratefenGroupBox1 = New EasyZC4RTD.DratefenGroupBox()
        Me.LabelBaud = New System.Windows.Forms.Label()
        Me.LabelAddr = New System.Windows.Forms.Label()
        Me.picSwitchAddr1 = New System.Windows.Forms.PictureBox()
        Me.labelSwitchAddr1 = New System.Windows.Forms.Label()
        Me.picSwitchAddr2 = New System.Windows.Forms.PictureBox()
        Me.labelSwitchAddr2 = New System.Windows.Forms.Label()
        Me.picSwitchAddr3 = New System.Windows.Forms.PictureBox()
        Me.labelSwitchAddr3 = New System.Windows.Forms.Label()
        Me.picSwitchAddr4 = New System.Windows.Forms.PictureBox()
        Me.labelSwitchAddr4 = New System.Windows.Forms.Label()
        Me.picSwitchAddr5 = New System.Windows.Forms.PictureBox()
        Me.labelSwitchAddr5 = New System.Windows.Forms.Label()
        Me.picSwitchAddr6 = New System.Windows.Forms.PictureBox()
        Me.labelSwitchAddr6 = New System.Windows.Forms.Label()
        Me.picSwitchAddr7 = New System.Windows.Forms.PictureBox()
        Me.labelSwitchAddr7 = New System.Windows.Forms.Label()
        Me.picSwitchAddr8 = New System.Windows.Forms.PictureBox()
        Me.labelSwitchAddr8 = New System.Windows.Forms.Label()
        Me.picSwitchAddr9 = New System.Windows.Forms.PictureBox()
        Me.labelSwitchAddr9 = New System.Windows.Forms.Label()
        Me.picSwitchAddr10 = New System.Windows.Forms.PictureBox()
        Me.labelSwitchAddr10 = New System.Windows.Forms.Label()
        Me.btnSaveCfgFile = New System.Windows.Forms.Button()
        Me.Btn_InviaCfg = New System.Windows.Forms.Button()
        Me.ButtonTornaMenuCfg = New System.Windows.Forms.Button()
        Me.pBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnNuovaCfg = New System.Windows.Forms.Button()
        Me.btnModCfg = New System.Windows.Forms.Button()
        Me.btnTestCfg = New System.Windows.Forms.Button()
        Me.btnLoadFile = New System.Windows.Forms.Button()
        Me.btnLoadStrum = New System.Windows.Forms.Button()
        Me.pBar2 = New System.Windows.Forms.ProgressBar()
        Me.btnChangeCfg = New System.Windows.Forms.Button()
        Me.btnSendStrum = New System.Windows.Forms.Button()
        Me.btnSendMultipleStrum = New System.Windows.Forms.Button()
        Me.pBar3 = New System.Windows.Forms.ProgressBar()
        Me.gboxIN1 = New EasyZC4RTD.DratefenGroupBox()
        Me.TextBoxMisuraFloat1 = New System.Windows.Forms.TextBox()
        Me.TextBoxResistenzaFilo1 = New System.Windows.Forms.TextBox()
        Me.PictureBoxGuastoSensore1 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxGuastoCanale1 = New System.Windows.Forms.PictureBox()
        Me.gboxIN2 = New EasyZC4RTD.DratefenGroupBox()
        Me.TextBoxMisuraFloat2 = New System.Windows.Forms.TextBox()
        Me.TextBoxResistenzaFilo2 = New System.Windows.Forms.TextBox()
        Me.PictureBoxGuastoSensore2 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxGuastoCanale2 = New System.Windows.Forms.PictureBox()
        Me.gboxIN3 = New EasyZC4RTD.DratefenGroupBox()
        Me.TextBoxMisuraFloat3 = New System.Windows.Forms.TextBox()
        Me.TextBoxResistenzaFilo3 = New System.Windows.Forms.TextBox()
        Me.PictureBoxGuastoSensore3 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxGuastoCanale3 = New System.Windows.Forms.PictureBox()
        Me.gboxIN4 = New EasyZC4RTD.DratefenGroupBox()
        Me.TextBoxMisuraFloat4 = New System.Windows.Forms.TextBox()
        Me.TextBoxResistenzaFilo4 = New System.Windows.Forms.TextBox()
        Me.PictureBoxGuastoSensore4 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxGuastoCanale4 = New System.Windows.Forms.PictureBox()
        Me.pBarReading = New System.Windows.Forms.ProgressBar()
        Me.cmbModbusCom = New System.Windows.Forms.ComboBox()
        Me.cmbModbusBaud = New System.Windows.Forms.ComboBox()
        Me.cmbModbusParity = New System.Windows.Forms.ComboBox()
        Me.numModbusAddr = New System.Windows.Forms.NumericUpDown()
        Me.cmbMBon = New System.Windows.Forms.ComboBox()
        Me.DratefenGroupBoxProtocol = New EasyZC4RTD.DratefenGroupBox()
        Me.NumericUpDownModbusNewAddr = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxNewBaud = New System.Windows.Forms.ComboBox()
        Me.DratefenGroupBox8 = New EasyZC4RTD.DratefenGroupBox()
        Me.ComboBoxTipoFloatingPoint = New System.Windows.Forms.ComboBox()
        Me.numAddrSendMult = New System.Windows.Forms.NumericUpDown()
        Me.btn_sendClone = New System.Windows.Forms.Button()
        Me.pBarMult = New System.Windows.Forms.ProgressBar()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.ButtonHome = New System.Windows.Forms.Button()
        Me.btnIndietro = New System.Windows.Forms.Button()
        Me.btnAvanti = New System.Windows.Forms.Button()
        Me.txtStato = New System.Windows.Forms.TextBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage35.SuspendLayout()
        Me.TabPage30.SuspendLayout()
        Me.TabPage31.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage26.SuspendLayout()
        Me.TabPage27.SuspendLayout()
        Me.TabPage28.SuspendLayout()
        Me.TabPage29.SuspendLayout()
        Me.TabPage33.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.DratefenGroupBox18.SuspendLayout()
        Me.DratefenGroupBox11.SuspendLayout()
        Me.DratefenGroupBox5.SuspendLayout()
        Me.DratefenGroupBox6.SuspendLayout()
        Me.DratefenGroupBox7.SuspendLayout()
        Me.DratefenGroupBox1.SuspendLayout()
        Me.gboxIN1.SuspendLayout()
        Me.gboxIN2.SuspendLayout()
        Me.gboxIN3.SuspendLayout()
        Me.gboxIN4.SuspendLayout()
        Me.DratefenGroupBoxProtocol.SuspendLayout()
        Me.DratefenGroupBox8.SuspendLayout()
        CType(Me.NumericUpDownForzaturaVal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownForzaturaVal2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownForzaturaVal3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownForzaturaVal4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchAddr10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGuastoSensore1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGuastoCanale1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGuastoSensore2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGuastoCanale2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGuastoSensore3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGuastoCanale3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGuastoSensore4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGuastoCanale4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numModbusAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownModbusNewAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAddrSendMult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.LinguaToolStripMenuItem1, Me.InformazioniToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(624, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WorkDirToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Text = "File"
        '
        'WorkDirToolStripMenuItem
        '
        Me.WorkDirToolStripMenuItem.Name = "WorkDirToolStripMenuItem"
        Me.WorkDirToolStripMenuItem.Text = "Working directory..."
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'LinguaToolStripMenuItem1
        '
        Me.LinguaToolStripMenuItem1.Name = "LinguaToolStripMenuItem1"
        Me.LinguaToolStripMenuItem1.Text = "Language"
        '
        'InformazioniToolStripMenuItem1
        '
        Me.InformazioniToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem1, Me.ControllaAggiornamentoToolStripMenuItem1})
        Me.InformazioniToolStripMenuItem1.Name = "InformazioniToolStripMenuItem1"
        Me.InformazioniToolStripMenuItem1.Text = "Info"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Text = "Help"
        '
        'ControllaAggiornamentoToolStripMenuItem1
        '
        Me.ControllaAggiornamentoToolStripMenuItem1.Name = "ControllaAggiornamentoToolStripMenuItem1"
        Me.ControllaAggiornamentoToolStripMenuItem1.Text = "Check for update"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage35)
        Me.TabControl1.Controls.Add(Me.TabPage30)
        Me.TabControl1.Controls.Add(Me.TabPage31)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage26)
        Me.TabControl1.Controls.Add(Me.TabPage27)
        Me.TabControl1.Controls.Add(Me.TabPage28)
        Me.TabControl1.Controls.Add(Me.TabPage29)
        Me.TabControl1.Controls.Add(Me.TabPage33)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Location = New System.Drawing.Point(0, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(624, 360)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage35
        '
        Me.TabPage35.Controls.Add(Me.Label_versione)
        Me.TabPage35.Location = New System.Drawing.Point(4, 22)
        Me.TabPage35.Name = "TabPage35"
        Me.TabPage35.Size = New System.Drawing.Size(616, 334)
        Me.TabPage35.TabIndex = 0
        '
        'Label_versione
        '
        Me.Label_versione.Location = New System.Drawing.Point(20, 20)
        Me.Label_versione.Name = "Label_versione"
        Me.Label_versione.Size = New System.Drawing.Size(300, 20)
        Me.Label_versione.TabIndex = 0
        Me.Label_versione.Text = "VER"
        '
        'TabPage30
        '
        Me.TabPage30.Controls.Add(Me.DratefenGroupBox18)
        Me.TabPage30.Controls.Add(Me.btnOffline)
        Me.TabPage30.Controls.Add(Me.btnRicercaAut)
        Me.TabPage30.Location = New System.Drawing.Point(4, 22)
        Me.TabPage30.Name = "TabPage30"
        Me.TabPage30.Size = New System.Drawing.Size(616, 334)
        Me.TabPage30.TabIndex = 1
        '
        'btnRicercaAut
        '
        Me.btnRicercaAut.Location = New System.Drawing.Point(20, 20)
        Me.btnRicercaAut.Name = "btnRicercaAut"
        Me.btnRicercaAut.Size = New System.Drawing.Size(200, 40)
        Me.btnRicercaAut.TabIndex = 0
        Me.btnRicercaAut.Text = "Automatic search"
        '
        'btnOffline
        '
        Me.btnOffline.Location = New System.Drawing.Point(20, 80)
        Me.btnOffline.Name = "btnOffline"
        Me.btnOffline.Size = New System.Drawing.Size(200, 40)
        Me.btnOffline.TabIndex = 1
        Me.btnOffline.Text = "Work offline"
        '
        'DratefenGroupBox18
        '
        Me.DratefenGroupBox18.Controls.Add(Me.btnRicercaMan)
        Me.DratefenGroupBox18.Location = New System.Drawing.Point(250, 10)
        Me.DratefenGroupBox18.Name = "DratefenGroupBox18"
        Me.DratefenGroupBox18.Size = New System.Drawing.Size(260, 90)
        Me.DratefenGroupBox18.TabIndex = 2
        Me.DratefenGroupBox18.Text = "Manual connection"
        '
        'btnRicercaMan
        '
        Me.btnRicercaMan.Location = New System.Drawing.Point(20, 30)
        Me.btnRicercaMan.Name = "btnRicercaMan"
        Me.btnRicercaMan.Size = New System.Drawing.Size(200, 40)
        Me.btnRicercaMan.TabIndex = 0
        Me.btnRicercaMan.Text = "Connect manually"
        '
        'TabPage31
        '
        Me.TabPage31.Controls.Add(Me.btnStopRicAut)
        Me.TabPage31.Controls.Add(Me.pBarRicercaAut)
        Me.TabPage31.Location = New System.Drawing.Point(4, 22)
        Me.TabPage31.Name = "TabPage31"
        Me.TabPage31.Size = New System.Drawing.Size(616, 334)
        Me.TabPage31.TabIndex = 2
        '
        'pBarRicercaAut
        '
        Me.pBarRicercaAut.Location = New System.Drawing.Point(20, 20)
        Me.pBarRicercaAut.Name = "pBarRicercaAut"
        Me.pBarRicercaAut.Size = New System.Drawing.Size(400, 23)
        Me.pBarRicercaAut.TabIndex = 0
        '
        'btnStopRicAut
        '
        Me.btnStopRicAut.Location = New System.Drawing.Point(20, 60)
        Me.btnStopRicAut.Name = "btnStopRicAut"
        Me.btnStopRicAut.Size = New System.Drawing.Size(200, 40)
        Me.btnStopRicAut.TabIndex = 1
        Me.btnStopRicAut.Text = "Stop search"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DratefenGroupBox11)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(616, 334)
        Me.TabPage2.TabIndex = 3
        '
        'DratefenGroupBox11
        '
        Me.DratefenGroupBox11.Controls.Add(Me.NumericUpDownForzaturaVal1)
        Me.DratefenGroupBox11.Controls.Add(Me.LabelValoreRestituito1)
        Me.DratefenGroupBox11.Controls.Add(Me.ComboBoxComportamentoGuasto1)
        Me.DratefenGroupBox11.Controls.Add(Me.ComboBoxFiltraggio1)
        Me.DratefenGroupBox11.Controls.Add(Me.ComboBoxReiezioneFreqRete1)
        Me.DratefenGroupBox11.Controls.Add(Me.ComboBoxCompensazioneTerzoFilo1)
        Me.DratefenGroupBox11.Controls.Add(Me.ComboBoxUnitaMisura1)
        Me.DratefenGroupBox11.Controls.Add(Me.ComboBoxTipo1)
        Me.DratefenGroupBox11.Location = New System.Drawing.Point(10, 10)
        Me.DratefenGroupBox11.Name = "DratefenGroupBox11"
        Me.DratefenGroupBox11.Size = New System.Drawing.Size(580, 300)
        Me.DratefenGroupBox11.TabIndex = 0
        Me.DratefenGroupBox11.Text = "Input 1"
        '
        'ComboBoxTipo1
        '
        Me.ComboBoxTipo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTipo1.Location = New System.Drawing.Point(20, 30)
        Me.ComboBoxTipo1.Name = "ComboBoxTipo1"
        Me.ComboBoxTipo1.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxTipo1.TabIndex = 0
        Me.ComboBoxTipo1.Items.AddRange(New Object() {"Disabled", "Pt100", "Pt500", "Pt1000", "Ni100", "Ni1000"})
        '
        'ComboBoxUnitaMisura1
        '
        Me.ComboBoxUnitaMisura1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxUnitaMisura1.Location = New System.Drawing.Point(20, 70)
        Me.ComboBoxUnitaMisura1.Name = "ComboBoxUnitaMisura1"
        Me.ComboBoxUnitaMisura1.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxUnitaMisura1.TabIndex = 1
        Me.ComboBoxUnitaMisura1.Items.AddRange(New Object() {"°C", "Ohm"})
        '
        'ComboBoxCompensazioneTerzoFilo1
        '
        Me.ComboBoxCompensazioneTerzoFilo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompensazioneTerzoFilo1.Location = New System.Drawing.Point(20, 110)
        Me.ComboBoxCompensazioneTerzoFilo1.Name = "ComboBoxCompensazioneTerzoFilo1"
        Me.ComboBoxCompensazioneTerzoFilo1.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxCompensazioneTerzoFilo1.TabIndex = 2
        Me.ComboBoxCompensazioneTerzoFilo1.Items.AddRange(New Object() {"Third wire compensation off", "Third wire compensation on"})
        '
        'ComboBoxReiezioneFreqRete1
        '
        Me.ComboBoxReiezioneFreqRete1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxReiezioneFreqRete1.Location = New System.Drawing.Point(20, 150)
        Me.ComboBoxReiezioneFreqRete1.Name = "ComboBoxReiezioneFreqRete1"
        Me.ComboBoxReiezioneFreqRete1.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxReiezioneFreqRete1.TabIndex = 3
        Me.ComboBoxReiezioneFreqRete1.Items.AddRange(New Object() {"50 Hz rejection", "60 Hz rejection"})
        '
        'ComboBoxFiltraggio1
        '
        Me.ComboBoxFiltraggio1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFiltraggio1.Location = New System.Drawing.Point(20, 190)
        Me.ComboBoxFiltraggio1.Name = "ComboBoxFiltraggio1"
        Me.ComboBoxFiltraggio1.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxFiltraggio1.TabIndex = 4
        Me.ComboBoxFiltraggio1.Items.AddRange(New Object() {"Filter off", "Filter low", "Filter medium", "Filter high"})
        '
        'ComboBoxComportamentoGuasto1
        '
        Me.ComboBoxComportamentoGuasto1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxComportamentoGuasto1.Location = New System.Drawing.Point(300, 30)
        Me.ComboBoxComportamentoGuasto1.Name = "ComboBoxComportamentoGuasto1"
        Me.ComboBoxComportamentoGuasto1.Size = New System.Drawing.Size(250, 21)
        Me.ComboBoxComportamentoGuasto1.TabIndex = 5
        Me.ComboBoxComportamentoGuasto1.Items.AddRange(New Object() {"On fault: substitute value", "On fault: keep last value"})
        '
        'LabelValoreRestituito1
        '
        Me.LabelValoreRestituito1.Location = New System.Drawing.Point(300, 70)
        Me.LabelValoreRestituito1.Name = "LabelValoreRestituito1"
        Me.LabelValoreRestituito1.Size = New System.Drawing.Size(250, 20)
        Me.LabelValoreRestituito1.TabIndex = 6
        Me.LabelValoreRestituito1.Text = "Substitute value"
        '
        'NumericUpDownForzaturaVal1
        '
        Me.NumericUpDownForzaturaVal1.DecimalPlaces = 2
        Me.NumericUpDownForzaturaVal1.Location = New System.Drawing.Point(300, 95)
        Me.NumericUpDownForzaturaVal1.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownForzaturaVal1.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.NumericUpDownForzaturaVal1.Name = "NumericUpDownForzaturaVal1"
        Me.NumericUpDownForzaturaVal1.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDownForzaturaVal1.TabIndex = 7
        Me.NumericUpDownForzaturaVal1.Value = New Decimal(New Integer() {850, 0, 0, 0})
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.DratefenGroupBox5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(616, 334)
        Me.TabPage3.TabIndex = 4
        '
        'DratefenGroupBox5
        '
        Me.DratefenGroupBox5.Controls.Add(Me.NumericUpDownForzaturaVal2)
        Me.DratefenGroupBox5.Controls.Add(Me.LabelValoreRestituito2)
        Me.DratefenGroupBox5.Controls.Add(Me.ComboBoxComportamentoGuasto2)
        Me.DratefenGroupBox5.Controls.Add(Me.ComboBoxFiltraggio2)
        Me.DratefenGroupBox5.Controls.Add(Me.ComboBoxReiezioneFreqRete2)
        Me.DratefenGroupBox5.Controls.Add(Me.ComboBoxCompensazioneTerzoFilo2)
        Me.DratefenGroupBox5.Controls.Add(Me.ComboBoxUnitaMisura2)
        Me.DratefenGroupBox5.Controls.Add(Me.ComboBoxTipo2)
        Me.DratefenGroupBox5.Location = New System.Drawing.Point(10, 10)
        Me.DratefenGroupBox5.Name = "DratefenGroupBox5"
        Me.DratefenGroupBox5.Size = New System.Drawing.Size(580, 300)
        Me.DratefenGroupBox5.TabIndex = 0
        Me.DratefenGroupBox5.Text = "Input 2"
        '
        'ComboBoxTipo2
        '
        Me.ComboBoxTipo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTipo2.Location = New System.Drawing.Point(20, 30)
        Me.ComboBoxTipo2.Name = "ComboBoxTipo2"
        Me.ComboBoxTipo2.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxTipo2.TabIndex = 0
        Me.ComboBoxTipo2.Items.AddRange(New Object() {"Disabled", "Pt100", "Pt500", "Pt1000", "Ni100", "Ni1000"})
        '
        'ComboBoxUnitaMisura2
        '
        Me.ComboBoxUnitaMisura2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxUnitaMisura2.Location = New System.Drawing.Point(20, 70)
        Me.ComboBoxUnitaMisura2.Name = "ComboBoxUnitaMisura2"
        Me.ComboBoxUnitaMisura2.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxUnitaMisura2.TabIndex = 1
        Me.ComboBoxUnitaMisura2.Items.AddRange(New Object() {"°C", "Ohm"})
        '
        'ComboBoxCompensazioneTerzoFilo2
        '
        Me.ComboBoxCompensazioneTerzoFilo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompensazioneTerzoFilo2.Location = New System.Drawing.Point(20, 110)
        Me.ComboBoxCompensazioneTerzoFilo2.Name = "ComboBoxCompensazioneTerzoFilo2"
        Me.ComboBoxCompensazioneTerzoFilo2.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxCompensazioneTerzoFilo2.TabIndex = 2
        Me.ComboBoxCompensazioneTerzoFilo2.Items.AddRange(New Object() {"Third wire compensation off", "Third wire compensation on"})
        '
        'ComboBoxReiezioneFreqRete2
        '
        Me.ComboBoxReiezioneFreqRete2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxReiezioneFreqRete2.Location = New System.Drawing.Point(20, 150)
        Me.ComboBoxReiezioneFreqRete2.Name = "ComboBoxReiezioneFreqRete2"
        Me.ComboBoxReiezioneFreqRete2.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxReiezioneFreqRete2.TabIndex = 3
        Me.ComboBoxReiezioneFreqRete2.Items.AddRange(New Object() {"50 Hz rejection", "60 Hz rejection"})
        '
        'ComboBoxFiltraggio2
        '
        Me.ComboBoxFiltraggio2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFiltraggio2.Location = New System.Drawing.Point(20, 190)
        Me.ComboBoxFiltraggio2.Name = "ComboBoxFiltraggio2"
        Me.ComboBoxFiltraggio2.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxFiltraggio2.TabIndex = 4
        Me.ComboBoxFiltraggio2.Items.AddRange(New Object() {"Filter off", "Filter low", "Filter medium", "Filter high"})
        '
        'ComboBoxComportamentoGuasto2
        '
        Me.ComboBoxComportamentoGuasto2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxComportamentoGuasto2.Location = New System.Drawing.Point(300, 30)
        Me.ComboBoxComportamentoGuasto2.Name = "ComboBoxComportamentoGuasto2"
        Me.ComboBoxComportamentoGuasto2.Size = New System.Drawing.Size(250, 21)
        Me.ComboBoxComportamentoGuasto2.TabIndex = 5
        Me.ComboBoxComportamentoGuasto2.Items.AddRange(New Object() {"On fault: substitute value", "On fault: keep last value"})
        '
        'LabelValoreRestituito2
        '
        Me.LabelValoreRestituito2.Location = New System.Drawing.Point(300, 70)
        Me.LabelValoreRestituito2.Name = "LabelValoreRestituito2"
        Me.LabelValoreRestituito2.Size = New System.Drawing.Size(250, 20)
        Me.LabelValoreRestituito2.TabIndex = 6
        Me.LabelValoreRestituito2.Text = "Substitute value"
        '
        'NumericUpDownForzaturaVal2
        '
        Me.NumericUpDownForzaturaVal2.DecimalPlaces = 2
        Me.NumericUpDownForzaturaVal2.Location = New System.Drawing.Point(300, 95)
        Me.NumericUpDownForzaturaVal2.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownForzaturaVal2.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.NumericUpDownForzaturaVal2.Name = "NumericUpDownForzaturaVal2"
        Me.NumericUpDownForzaturaVal2.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDownForzaturaVal2.TabIndex = 7
        Me.NumericUpDownForzaturaVal2.Value = New Decimal(New Integer() {850, 0, 0, 0})
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.DratefenGroupBox6)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(616, 334)
        Me.TabPage4.TabIndex = 5
        '
        'DratefenGroupBox6
        '
        Me.DratefenGroupBox6.Controls.Add(Me.NumericUpDownForzaturaVal3)
        Me.DratefenGroupBox6.Controls.Add(Me.LabelValoreRestituito3)
        Me.DratefenGroupBox6.Controls.Add(Me.ComboBoxComportamentoGuasto3)
        Me.DratefenGroupBox6.Controls.Add(Me.ComboBoxFiltraggio3)
        Me.DratefenGroupBox6.Controls.Add(Me.ComboBoxReiezioneFreqRete3)
        Me.DratefenGroupBox6.Controls.Add(Me.ComboBoxCompensazioneTerzoFilo3)
        Me.DratefenGroupBox6.Controls.Add(Me.ComboBoxUnitaMisura3)
        Me.DratefenGroupBox6.Controls.Add(Me.ComboBoxTipo3)
        Me.DratefenGroupBox6.Location = New System.Drawing.Point(10, 10)
        Me.DratefenGroupBox6.Name = "DratefenGroupBox6"
        Me.DratefenGroupBox6.Size = New System.Drawing.Size(580, 300)
        Me.DratefenGroupBox6.TabIndex = 0
        Me.DratefenGroupBox6.Text = "Input 3"
        '
        'ComboBoxTipo3
        '
        Me.ComboBoxTipo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTipo3.Location = New System.Drawing.Point(20, 30)
        Me.ComboBoxTipo3.Name = "ComboBoxTipo3"
        Me.ComboBoxTipo3.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxTipo3.TabIndex = 0
        Me.ComboBoxTipo3.Items.AddRange(New Object() {"Disabled", "Pt100", "Pt500", "Pt1000", "Ni100", "Ni1000"})
        '
        'ComboBoxUnitaMisura3
        '
        Me.ComboBoxUnitaMisura3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxUnitaMisura3.Location = New System.Drawing.Point(20, 70)
        Me.ComboBoxUnitaMisura3.Name = "ComboBoxUnitaMisura3"
        Me.ComboBoxUnitaMisura3.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxUnitaMisura3.TabIndex = 1
        Me.ComboBoxUnitaMisura3.Items.AddRange(New Object() {"°C", "Ohm"})
        '
        'ComboBoxCompensazioneTerzoFilo3
        '
        Me.ComboBoxCompensazioneTerzoFilo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompensazioneTerzoFilo3.Location = New System.Drawing.Point(20, 110)
        Me.ComboBoxCompensazioneTerzoFilo3.Name = "ComboBoxCompensazioneTerzoFilo3"
        Me.ComboBoxCompensazioneTerzoFilo3.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxCompensazioneTerzoFilo3.TabIndex = 2
        Me.ComboBoxCompensazioneTerzoFilo3.Items.AddRange(New Object() {"Third wire compensation off", "Third wire compensation on"})
        '
        'ComboBoxReiezioneFreqRete3
        '
        Me.ComboBoxReiezioneFreqRete3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxReiezioneFreqRete3.Location = New System.Drawing.Point(20, 150)
        Me.ComboBoxReiezioneFreqRete3.Name = "ComboBoxReiezioneFreqRete3"
        Me.ComboBoxReiezioneFreqRete3.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxReiezioneFreqRete3.TabIndex = 3
        Me.ComboBoxReiezioneFreqRete3.Items.AddRange(New Object() {"50 Hz rejection", "60 Hz rejection"})
        '
        'ComboBoxFiltraggio3
        '
        Me.ComboBoxFiltraggio3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFiltraggio3.Location = New System.Drawing.Point(20, 190)
        Me.ComboBoxFiltraggio3.Name = "ComboBoxFiltraggio3"
        Me.ComboBoxFiltraggio3.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxFiltraggio3.TabIndex = 4
        Me.ComboBoxFiltraggio3.Items.AddRange(New Object() {"Filter off", "Filter low", "Filter medium", "Filter high"})
        '
        'ComboBoxComportamentoGuasto3
        '
        Me.ComboBoxComportamentoGuasto3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxComportamentoGuasto3.Location = New System.Drawing.Point(300, 30)
        Me.ComboBoxComportamentoGuasto3.Name = "ComboBoxComportamentoGuasto3"
        Me.ComboBoxComportamentoGuasto3.Size = New System.Drawing.Size(250, 21)
        Me.ComboBoxComportamentoGuasto3.TabIndex = 5
        Me.ComboBoxComportamentoGuasto3.Items.AddRange(New Object() {"On fault: substitute value", "On fault: keep last value"})
        '
        'LabelValoreRestituito3
        '
        Me.LabelValoreRestituito3.Location = New System.Drawing.Point(300, 70)
        Me.LabelValoreRestituito3.Name = "LabelValoreRestituito3"
        Me.LabelValoreRestituito3.Size = New System.Drawing.Size(250, 20)
        Me.LabelValoreRestituito3.TabIndex = 6
        Me.LabelValoreRestituito3.Text = "Substitute value"
        '
        'NumericUpDownForzaturaVal3
        '
        Me.NumericUpDownForzaturaVal3.DecimalPlaces = 2
        Me.NumericUpDownForzaturaVal3.Location = New System.Drawing.Point(300, 95)
        Me.NumericUpDownForzaturaVal3.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownForzaturaVal3.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.NumericUpDownForzaturaVal3.Name = "NumericUpDownForzaturaVal3"
        Me.NumericUpDownForzaturaVal3.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDownForzaturaVal3.TabIndex = 7
        Me.NumericUpDownForzaturaVal3.Value = New Decimal(New Integer() {850, 0, 0, 0})
        '
        'TabPage26
        '
        Me.TabPage26.Controls.Add(Me.pBar1)
        Me.TabPage26.Controls.Add(Me.ButtonTornaMenuCfg)
        Me.TabPage26.Controls.Add(Me.Btn_InviaCfg)
        Me.TabPage26.Controls.Add(Me.btnSaveCfgFile)
        Me.TabPage26.Controls.Add(Me.DratefenGroupBox1)
        Me.TabPage26.Location = New System.Drawing.Point(4, 22)
        Me.TabPage26.Name = "TabPage26"
        Me.TabPage26.Size = New System.Drawing.Size(616, 334)
        Me.TabPage26.TabIndex = 6
        '
        'DratefenGroupBox1
        '
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr10)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr10)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr9)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr9)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr8)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr8)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr7)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr7)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr6)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr6)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr5)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr5)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr4)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr4)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr3)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr3)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr2)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr2)
        Me.DratefenGroupBox1.Controls.Add(Me.labelSwitchAddr1)
        Me.DratefenGroupBox1.Controls.Add(Me.picSwitchAddr1)
        Me.DratefenGroupBox1.Controls.Add(Me.LabelAddr)
        Me.DratefenGroupBox1.Controls.Add(Me.LabelBaud)
        Me.DratefenGroupBox1.Location = New System.Drawing.Point(10, 10)
        Me.DratefenGroupBox1.Name = "DratefenGroupBox1"
        Me.DratefenGroupBox1.Size = New System.Drawing.Size(580, 150)
        Me.DratefenGroupBox1.TabIndex = 0
        Me.DratefenGroupBox1.Text = "Modbus address and baud rate"
        '
        'LabelBaud
        '
        Me.LabelBaud.Location = New System.Drawing.Point(20, 30)
        Me.LabelBaud.Name = "LabelBaud"
        Me.LabelBaud.Size = New System.Drawing.Size(300, 20)
        Me.LabelBaud.TabIndex = 0
        Me.LabelBaud.Text = "Baud rate: as set on the protocol page"
        '
        'LabelAddr
        '
        Me.LabelAddr.Location = New System.Drawing.Point(20, 60)
        Me.LabelAddr.Name = "LabelAddr"
        Me.LabelAddr.Size = New System.Drawing.Size(300, 20)
        Me.LabelAddr.TabIndex = 1
        Me.LabelAddr.Text = "Address: as set on the protocol page"
        '
        'picSwitchAddr1
        '
        Me.picSwitchAddr1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSwitchAddr1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSwitchAddr1.Location = New System.Drawing.Point(20, 90)
        Me.picSwitchAddr1.Name = "picSwitchAddr1"
        Me.picSwitchAddr1.Size = New System.Drawing.Size(16, 30)
        Me.picSwitchAddr1.TabIndex = 2
        '
        'labelSwitchAddr1
        '
        Me.labelSwitchAddr1.Location = New System.Drawing.Point(20, 125)
        Me.labelSwitchAddr1.Name = "labelSwitchAddr1"
        Me.labelSwitchAddr1.Size = New System.Drawing.Size(30, 15)
        Me.labelSwitchAddr1.TabIndex = 3
        Me.labelSwitchAddr1.Text = "1"
        '
        'picSwitchAddr2
        '
        Me.picSwitchAddr2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSwitchAddr2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSwitchAddr2.Location = New System.Drawing.Point(60, 90)
        Me.picSwitchAddr2.Name = "picSwitchAddr2"
        Me.picSwitchAddr2.Size = New System.Drawing.Size(16, 30)
        Me.picSwitchAddr2.TabIndex = 4
        '
        'labelSwitchAddr2
        '
        Me.labelSwitchAddr2.Location = New System.Drawing.Point(60, 125)
        Me.labelSwitchAddr2.Name = "labelSwitchAddr2"
        Me.labelSwitchAddr2.Size = New System.Drawing.Size(30, 15)
        Me.labelSwitchAddr2.TabIndex = 5
        Me.labelSwitchAddr2.Text = "2"
        '
        'picSwitchAddr3
        '
        Me.picSwitchAddr3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSwitchAddr3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSwitchAddr3.Location = New System.Drawing.Point(100, 90)
        Me.picSwitchAddr3.Name = "picSwitchAddr3"
        Me.picSwitchAddr3.Size = New System.Drawing.Size(16, 30)
        Me.picSwitchAddr3.TabIndex = 6
        '
        'labelSwitchAddr3
        '
        Me.labelSwitchAddr3.Location = New System.Drawing.Point(100, 125)
        Me.labelSwitchAddr3.Name = "labelSwitchAddr3"
        Me.labelSwitchAddr3.Size = New System.Drawing.Size(30, 15)
        Me.labelSwitchAddr3.TabIndex = 7
        Me.labelSwitchAddr3.Text = "3"
        '
        'picSwitchAddr4
        '
        Me.picSwitchAddr4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSwitchAddr4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSwitchAddr4.Location = New System.Drawing.Point(140, 90)
        Me.picSwitchAddr4.Name = "picSwitchAddr4"
        Me.picSwitchAddr4.Size = New System.Drawing.Size(16, 30)
        Me.picSwitchAddr4.TabIndex = 8
        '
        'labelSwitchAddr4
        '
        Me.labelSwitchAddr4.Location = New System.Drawing.Point(140, 125)
        Me.labelSwitchAddr4.Name = "labelSwitchAddr4"
        Me.labelSwitchAddr4.Size = New System.Drawing.Size(30, 15)
        Me.labelSwitchAddr4.TabIndex = 9
        Me.labelSwitchAddr4.Text = "4"
        '
        'picSwitchAddr5
        '
        Me.picSwitchAddr5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSwitchAddr5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSwitchAddr5.Location = New System.Drawing.Point(180, 90)
        Me.picSwitchAddr5.Name = "picSwitchAddr5"
        Me.picSwitchAddr5.Size = New System.Drawing.Size(16, 30)
        Me.picSwitchAddr5.TabIndex = 10
        '
        'labelSwitchAddr5
        '
        Me.labelSwitchAddr5.Location = New System.Drawing.Point(180, 125)
        Me.labelSwitchAddr5.Name = "labelSwitchAddr5"
        Me.labelSwitchAddr5.Size = New System.Drawing.Size(30, 15)
        Me.labelSwitchAddr5.TabIndex = 11
        Me.labelSwitchAddr5.Text = "5"
        '
        'picSwitchAddr6
        '
        Me.picSwitchAddr6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSwitchAddr6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSwitchAddr6.Location = New System.Drawing.Point(220, 90)
        Me.picSwitchAddr6.Name = "picSwitchAddr6"
        Me.picSwitchAddr6.Size = New System.Drawing.Size(16, 30)
        Me.picSwitchAddr6.TabIndex = 12
        '
        'labelSwitchAddr6
        '
        Me.labelSwitchAddr6.Location = New System.Drawing.Point(220, 125)
        Me.labelSwitchAddr6.Name = "labelSwitchAddr6"
        Me.labelSwitchAddr6.Size = New System.Drawing.Size(30, 15)
        Me.labelSwitchAddr6.TabIndex = 13
        Me.labelSwitchAddr6.Text = "6"
        '
        'picSwitchAddr7
        '
        Me.picSwitchAddr7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSwitchAddr7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSwitchAddr7.Location = New System.Drawing.Point(260, 90)
        Me.picSwitchAddr7.Name = "picSwitchAddr7"
        Me.picSwitchAddr7.Size = New System.Drawing.Size(16, 30)
        Me.picSwitchAddr7.TabIndex = 14
        '
        'labelSwitchAddr7
        '
        Me.labelSwitchAddr7.Location = New System.Drawing.Point(260, 125)
        Me.labelSwitchAddr7.Name = "labelSwitchAddr7"
        Me.labelSwitchAddr7.Size = New System.Drawing.Size(30, 15)
        Me.labelSwitchAddr7.TabIndex = 15
        Me.labelSwitchAddr7.Text = "7"
        '
        'picSwitchAddr8
        '
        Me.picSwitchAddr8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSwitchAddr8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSwitchAddr8.Location = New System.Drawing.Point(300, 90)
        Me.picSwitchAddr8.Name = "picSwitchAddr8"
        Me.picSwitchAddr8.Size = New System.Drawing.Size(16, 30)
        Me.picSwitchAddr8.TabIndex = 16
        '
        'labelSwitchAddr8
        '
        Me.labelSwitchAddr8.Location = New System.Drawing.Point(300, 125)
        Me.labelSwitchAddr8.Name = "labelSwitchAddr8"
        Me.labelSwitchAddr8.Size = New System.Drawing.Size(30, 15)
        Me.labelSwitchAddr8.TabIndex = 17
        Me.labelSwitchAddr8.Text = "8"
        '
        'picSwitchAddr9
        '
        Me.picSwitchAddr9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSwitchAddr9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSwitchAddr9.Location = New System.Drawing.Point(340, 90)
        Me.picSwitchAddr9.Name = "picSwitchAddr9"
        Me.picSwitchAddr9.Size = New System.Drawing.Size(16, 30)
        Me.picSwitchAddr9.TabIndex = 18
        '
        'labelSwitchAddr9
        '
        Me.labelSwitchAddr9.Location = New System.Drawing.Point(340, 125)
        Me.labelSwitchAddr9.Name = "labelSwitchAddr9"
        Me.labelSwitchAddr9.Size = New System.Drawing.Size(30, 15)
        Me.labelSwitchAddr9.TabIndex = 19
        Me.labelSwitchAddr9.Text = "9"
        '
        'picSwitchAddr10
        '
        Me.picSwitchAddr10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSwitchAddr10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSwitchAddr10.Location = New System.Drawing.Point(380, 90)
        Me.picSwitchAddr10.Name = "picSwitchAddr10"
        Me.picSwitchAddr10.Size = New System.Drawing.Size(16, 30)
        Me.picSwitchAddr10.TabIndex = 20
        '
        'labelSwitchAddr10
        '
        Me.labelSwitchAddr10.Location = New System.Drawing.Point(380, 125)
        Me.labelSwitchAddr10.Name = "labelSwitchAddr10"
        Me.labelSwitchAddr10.Size = New System.Drawing.Size(30, 15)
        Me.labelSwitchAddr10.TabIndex = 21
        Me.labelSwitchAddr10.Text = "10"
        '
        'btnSaveCfgFile
        '
        Me.btnSaveCfgFile.Location = New System.Drawing.Point(10, 170)
        Me.btnSaveCfgFile.Name = "btnSaveCfgFile"
        Me.btnSaveCfgFile.Size = New System.Drawing.Size(200, 40)
        Me.btnSaveCfgFile.TabIndex = 1
        Me.btnSaveCfgFile.Text = "Save configuration to file"
        '
        'Btn_InviaCfg
        '
        Me.Btn_InviaCfg.Location = New System.Drawing.Point(220, 170)
        Me.Btn_InviaCfg.Name = "Btn_InviaCfg"
        Me.Btn_InviaCfg.Size = New System.Drawing.Size(200, 40)
        Me.Btn_InviaCfg.TabIndex = 2
        Me.Btn_InviaCfg.Text = "Send configuration"
        '
        'ButtonTornaMenuCfg
        '
        Me.ButtonTornaMenuCfg.Location = New System.Drawing.Point(430, 170)
        Me.ButtonTornaMenuCfg.Name = "ButtonTornaMenuCfg"
        Me.ButtonTornaMenuCfg.Size = New System.Drawing.Size(160, 40)
        Me.ButtonTornaMenuCfg.TabIndex = 3
        Me.ButtonTornaMenuCfg.Text = "Back to menu"
        '
        'pBar1
        '
        Me.pBar1.Location = New System.Drawing.Point(10, 220)
        Me.pBar1.Name = "pBar1"
        Me.pBar1.Size = New System.Drawing.Size(400, 23)
        Me.pBar1.TabIndex = 4
        Me.pBar1.Visible = False
        '
        'TabPage27
        '
        Me.TabPage27.Controls.Add(Me.btnTestCfg)
        Me.TabPage27.Controls.Add(Me.btnModCfg)
        Me.TabPage27.Controls.Add(Me.btnNuovaCfg)
        Me.TabPage27.Location = New System.Drawing.Point(4, 22)
        Me.TabPage27.Name = "TabPage27"
        Me.TabPage27.Size = New System.Drawing.Size(616, 334)
        Me.TabPage27.TabIndex = 7
        '
        'btnNuovaCfg
        '
        Me.btnNuovaCfg.Location = New System.Drawing.Point(20, 20)
        Me.btnNuovaCfg.Name = "btnNuovaCfg"
        Me.btnNuovaCfg.Size = New System.Drawing.Size(200, 40)
        Me.btnNuovaCfg.TabIndex = 0
        Me.btnNuovaCfg.Text = "New configuration"
        '
        'btnModCfg
        '
        Me.btnModCfg.Location = New System.Drawing.Point(20, 80)
        Me.btnModCfg.Name = "btnModCfg"
        Me.btnModCfg.Size = New System.Drawing.Size(200, 40)
        Me.btnModCfg.TabIndex = 1
        Me.btnModCfg.Text = "Modify configuration"
        '
        'btnTestCfg
        '
        Me.btnTestCfg.Location = New System.Drawing.Point(20, 140)
        Me.btnTestCfg.Name = "btnTestCfg"
        Me.btnTestCfg.Size = New System.Drawing.Size(200, 40)
        Me.btnTestCfg.TabIndex = 2
        Me.btnTestCfg.Text = "Test"
        '
        'TabPage28
        '
        Me.TabPage28.Controls.Add(Me.pBar2)
        Me.TabPage28.Controls.Add(Me.btnLoadStrum)
        Me.TabPage28.Controls.Add(Me.btnLoadFile)
        Me.TabPage28.Location = New System.Drawing.Point(4, 22)
        Me.TabPage28.Name = "TabPage28"
        Me.TabPage28.Size = New System.Drawing.Size(616, 334)
        Me.TabPage28.TabIndex = 8
        '
        'btnLoadFile
        '
        Me.btnLoadFile.Location = New System.Drawing.Point(20, 20)
        Me.btnLoadFile.Name = "btnLoadFile"
        Me.btnLoadFile.Size = New System.Drawing.Size(200, 40)
        Me.btnLoadFile.TabIndex = 0
        Me.btnLoadFile.Text = "Load configuration from file"
        '
        'btnLoadStrum
        '
        Me.btnLoadStrum.Location = New System.Drawing.Point(20, 80)
        Me.btnLoadStrum.Name = "btnLoadStrum"
        Me.btnLoadStrum.Size = New System.Drawing.Size(200, 40)
        Me.btnLoadStrum.TabIndex = 1
        Me.btnLoadStrum.Text = "Read configuration from device"
        '
        'pBar2
        '
        Me.pBar2.Location = New System.Drawing.Point(20, 140)
        Me.pBar2.Name = "pBar2"
        Me.pBar2.Size = New System.Drawing.Size(400, 23)
        Me.pBar2.TabIndex = 2
        Me.pBar2.Visible = False
        '
        'TabPage29
        '
        Me.TabPage29.Controls.Add(Me.pBar3)
        Me.TabPage29.Controls.Add(Me.btnSendMultipleStrum)
        Me.TabPage29.Controls.Add(Me.btnSendStrum)
        Me.TabPage29.Controls.Add(Me.btnChangeCfg)
        Me.TabPage29.Location = New System.Drawing.Point(4, 22)
        Me.TabPage29.Name = "TabPage29"
        Me.TabPage29.Size = New System.Drawing.Size(616, 334)
        Me.TabPage29.TabIndex = 9
        '
        'btnChangeCfg
        '
        Me.btnChangeCfg.Location = New System.Drawing.Point(20, 20)
        Me.btnChangeCfg.Name = "btnChangeCfg"
        Me.btnChangeCfg.Size = New System.Drawing.Size(200, 40)
        Me.btnChangeCfg.TabIndex = 0
        Me.btnChangeCfg.Text = "Change configuration"
        '
        'btnSendStrum
        '
        Me.btnSendStrum.Location = New System.Drawing.Point(20, 80)
        Me.btnSendStrum.Name = "btnSendStrum"
        Me.btnSendStrum.Size = New System.Drawing.Size(200, 40)
        Me.btnSendStrum.TabIndex = 1
        Me.btnSendStrum.Text = "Send configuration to device"
        '
        'btnSendMultipleStrum
        '
        Me.btnSendMultipleStrum.Location = New System.Drawing.Point(20, 140)
        Me.btnSendMultipleStrum.Name = "btnSendMultipleStrum"
        Me.btnSendMultipleStrum.Size = New System.Drawing.Size(200, 40)
        Me.btnSendMultipleStrum.TabIndex = 2
        Me.btnSendMultipleStrum.Text = "Send to several devices"
        '
        'pBar3
        '
        Me.pBar3.Location = New System.Drawing.Point(20, 200)
        Me.pBar3.Name = "pBar3"
        Me.pBar3.Size = New System.Drawing.Size(400, 23)
        Me.pBar3.TabIndex = 3
        Me.pBar3.Visible = False
        '
        'TabPage33
        '
        Me.TabPage33.Controls.Add(Me.pBarReading)
        Me.TabPage33.Controls.Add(Me.gboxIN4)
        Me.TabPage33.Controls.Add(Me.gboxIN3)
        Me.TabPage33.Controls.Add(Me.gboxIN2)
        Me.TabPage33.Controls.Add(Me.gboxIN1)
        Me.TabPage33.Location = New System.Drawing.Point(4, 22)
        Me.TabPage33.Name = "TabPage33"
        Me.TabPage33.Size = New System.Drawing.Size(616, 334)
        Me.TabPage33.TabIndex = 10
        '
        'gboxIN1
        '
        Me.gboxIN1.Controls.Add(Me.PictureBoxGuastoCanale1)
        Me.gboxIN1.Controls.Add(Me.PictureBoxGuastoSensore1)
        Me.gboxIN1.Controls.Add(Me.TextBoxResistenzaFilo1)
        Me.gboxIN1.Controls.Add(Me.TextBoxMisuraFloat1)
        Me.gboxIN1.Location = New System.Drawing.Point(10, 10)
        Me.gboxIN1.Name = "gboxIN1"
        Me.gboxIN1.Size = New System.Drawing.Size(280, 130)
        Me.gboxIN1.TabIndex = 0
        Me.gboxIN1.Text = "Input 1"
        '
        'TextBoxMisuraFloat1
        '
        Me.TextBoxMisuraFloat1.Location = New System.Drawing.Point(20, 30)
        Me.TextBoxMisuraFloat1.Name = "TextBoxMisuraFloat1"
        Me.TextBoxMisuraFloat1.ReadOnly = True
        Me.TextBoxMisuraFloat1.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxMisuraFloat1.TabIndex = 0
        '
        'TextBoxResistenzaFilo1
        '
        Me.TextBoxResistenzaFilo1.Location = New System.Drawing.Point(20, 60)
        Me.TextBoxResistenzaFilo1.Name = "TextBoxResistenzaFilo1"
        Me.TextBoxResistenzaFilo1.ReadOnly = True
        Me.TextBoxResistenzaFilo1.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxResistenzaFilo1.TabIndex = 1
        '
        'PictureBoxGuastoSensore1
        '
        Me.PictureBoxGuastoSensore1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxGuastoSensore1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxGuastoSensore1.Location = New System.Drawing.Point(200, 30)
        Me.PictureBoxGuastoSensore1.Name = "PictureBoxGuastoSensore1"
        Me.PictureBoxGuastoSensore1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxGuastoSensore1.TabIndex = 2
        '
        'PictureBoxGuastoCanale1
        '
        Me.PictureBoxGuastoCanale1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxGuastoCanale1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxGuastoCanale1.Location = New System.Drawing.Point(200, 60)
        Me.PictureBoxGuastoCanale1.Name = "PictureBoxGuastoCanale1"
        Me.PictureBoxGuastoCanale1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxGuastoCanale1.TabIndex = 3
        '
        'gboxIN2
        '
        Me.gboxIN2.Controls.Add(Me.PictureBoxGuastoCanale2)
        Me.gboxIN2.Controls.Add(Me.PictureBoxGuastoSensore2)
        Me.gboxIN2.Controls.Add(Me.TextBoxResistenzaFilo2)
        Me.gboxIN2.Controls.Add(Me.TextBoxMisuraFloat2)
        Me.gboxIN2.Location = New System.Drawing.Point(300, 10)
        Me.gboxIN2.Name = "gboxIN2"
        Me.gboxIN2.Size = New System.Drawing.Size(280, 130)
        Me.gboxIN2.TabIndex = 1
        Me.gboxIN2.Text = "Input 2"
        '
        'TextBoxMisuraFloat2
        '
        Me.TextBoxMisuraFloat2.Location = New System.Drawing.Point(20, 30)
        Me.TextBoxMisuraFloat2.Name = "TextBoxMisuraFloat2"
        Me.TextBoxMisuraFloat2.ReadOnly = True
        Me.TextBoxMisuraFloat2.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxMisuraFloat2.TabIndex = 0
        '
        'TextBoxResistenzaFilo2
        '
        Me.TextBoxResistenzaFilo2.Location = New System.Drawing.Point(20, 60)
        Me.TextBoxResistenzaFilo2.Name = "TextBoxResistenzaFilo2"
        Me.TextBoxResistenzaFilo2.ReadOnly = True
        Me.TextBoxResistenzaFilo2.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxResistenzaFilo2.TabIndex = 1
        '
        'PictureBoxGuastoSensore2
        '
        Me.PictureBoxGuastoSensore2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxGuastoSensore2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxGuastoSensore2.Location = New System.Drawing.Point(200, 30)
        Me.PictureBoxGuastoSensore2.Name = "PictureBoxGuastoSensore2"
        Me.PictureBoxGuastoSensore2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxGuastoSensore2.TabIndex = 2
        '
        'PictureBoxGuastoCanale2
        '
        Me.PictureBoxGuastoCanale2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxGuastoCanale2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxGuastoCanale2.Location = New System.Drawing.Point(200, 60)
        Me.PictureBoxGuastoCanale2.Name = "PictureBoxGuastoCanale2"
        Me.PictureBoxGuastoCanale2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxGuastoCanale2.TabIndex = 3
        '
        'gboxIN3
        '
        Me.gboxIN3.Controls.Add(Me.PictureBoxGuastoCanale3)
        Me.gboxIN3.Controls.Add(Me.PictureBoxGuastoSensore3)
        Me.gboxIN3.Controls.Add(Me.TextBoxResistenzaFilo3)
        Me.gboxIN3.Controls.Add(Me.TextBoxMisuraFloat3)
        Me.gboxIN3.Location = New System.Drawing.Point(10, 150)
        Me.gboxIN3.Name = "gboxIN3"
        Me.gboxIN3.Size = New System.Drawing.Size(280, 130)
        Me.gboxIN3.TabIndex = 2
        Me.gboxIN3.Text = "Input 3"
        '
        'TextBoxMisuraFloat3
        '
        Me.TextBoxMisuraFloat3.Location = New System.Drawing.Point(20, 30)
        Me.TextBoxMisuraFloat3.Name = "TextBoxMisuraFloat3"
        Me.TextBoxMisuraFloat3.ReadOnly = True
        Me.TextBoxMisuraFloat3.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxMisuraFloat3.TabIndex = 0
        '
        'TextBoxResistenzaFilo3
        '
        Me.TextBoxResistenzaFilo3.Location = New System.Drawing.Point(20, 60)
        Me.TextBoxResistenzaFilo3.Name = "TextBoxResistenzaFilo3"
        Me.TextBoxResistenzaFilo3.ReadOnly = True
        Me.TextBoxResistenzaFilo3.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxResistenzaFilo3.TabIndex = 1
        '
        'PictureBoxGuastoSensore3
        '
        Me.PictureBoxGuastoSensore3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxGuastoSensore3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxGuastoSensore3.Location = New System.Drawing.Point(200, 30)
        Me.PictureBoxGuastoSensore3.Name = "PictureBoxGuastoSensore3"
        Me.PictureBoxGuastoSensore3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxGuastoSensore3.TabIndex = 2
        '
        'PictureBoxGuastoCanale3
        '
        Me.PictureBoxGuastoCanale3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxGuastoCanale3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxGuastoCanale3.Location = New System.Drawing.Point(200, 60)
        Me.PictureBoxGuastoCanale3.Name = "PictureBoxGuastoCanale3"
        Me.PictureBoxGuastoCanale3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxGuastoCanale3.TabIndex = 3
        '
        'gboxIN4
        '
        Me.gboxIN4.Controls.Add(Me.PictureBoxGuastoCanale4)
        Me.gboxIN4.Controls.Add(Me.PictureBoxGuastoSensore4)
        Me.gboxIN4.Controls.Add(Me.TextBoxResistenzaFilo4)
        Me.gboxIN4.Controls.Add(Me.TextBoxMisuraFloat4)
        Me.gboxIN4.Location = New System.Drawing.Point(300, 150)
        Me.gboxIN4.Name = "gboxIN4"
        Me.gboxIN4.Size = New System.Drawing.Size(280, 130)
        Me.gboxIN4.TabIndex = 3
        Me.gboxIN4.Text = "Input 4"
        '
        'TextBoxMisuraFloat4
        '
        Me.TextBoxMisuraFloat4.Location = New System.Drawing.Point(20, 30)
        Me.TextBoxMisuraFloat4.Name = "TextBoxMisuraFloat4"
        Me.TextBoxMisuraFloat4.ReadOnly = True
        Me.TextBoxMisuraFloat4.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxMisuraFloat4.TabIndex = 0
        '
        'TextBoxResistenzaFilo4
        '
        Me.TextBoxResistenzaFilo4.Location = New System.Drawing.Point(20, 60)
        Me.TextBoxResistenzaFilo4.Name = "TextBoxResistenzaFilo4"
        Me.TextBoxResistenzaFilo4.ReadOnly = True
        Me.TextBoxResistenzaFilo4.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxResistenzaFilo4.TabIndex = 1
        '
        'PictureBoxGuastoSensore4
        '
        Me.PictureBoxGuastoSensore4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxGuastoSensore4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxGuastoSensore4.Location = New System.Drawing.Point(200, 30)
        Me.PictureBoxGuastoSensore4.Name = "PictureBoxGuastoSensore4"
        Me.PictureBoxGuastoSensore4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxGuastoSensore4.TabIndex = 2
        '
        'PictureBoxGuastoCanale4
        '
        Me.PictureBoxGuastoCanale4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxGuastoCanale4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxGuastoCanale4.Location = New System.Drawing.Point(200, 60)
        Me.PictureBoxGuastoCanale4.Name = "PictureBoxGuastoCanale4"
        Me.PictureBoxGuastoCanale4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxGuastoCanale4.TabIndex = 3
        '
        'pBarReading
        '
        Me.pBarReading.Location = New System.Drawing.Point(10, 290)
        Me.pBarReading.Name = "pBarReading"
        Me.pBarReading.Size = New System.Drawing.Size(400, 23)
        Me.pBarReading.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.numModbusAddr)
        Me.TabPage1.Controls.Add(Me.cmbModbusParity)
        Me.TabPage1.Controls.Add(Me.cmbModbusBaud)
        Me.TabPage1.Controls.Add(Me.cmbModbusCom)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(616, 334)
        Me.TabPage1.TabIndex = 11
        '
        'cmbModbusCom
        '
        Me.cmbModbusCom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModbusCom.Location = New System.Drawing.Point(20, 20)
        Me.cmbModbusCom.Name = "cmbModbusCom"
        Me.cmbModbusCom.Size = New System.Drawing.Size(180, 21)
        Me.cmbModbusCom.TabIndex = 0
        '
        'cmbModbusBaud
        '
        Me.cmbModbusBaud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModbusBaud.Location = New System.Drawing.Point(20, 60)
        Me.cmbModbusBaud.Name = "cmbModbusBaud"
        Me.cmbModbusBaud.Size = New System.Drawing.Size(180, 21)
        Me.cmbModbusBaud.TabIndex = 1
        Me.cmbModbusBaud.Items.AddRange(New Object() {"1200 baud", "2400 baud", "4800 baud", "9600 baud", "19200 baud", "38400 baud", "57600 baud", "115200 baud"})
        '
        'cmbModbusParity
        '
        Me.cmbModbusParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModbusParity.Location = New System.Drawing.Point(20, 100)
        Me.cmbModbusParity.Name = "cmbModbusParity"
        Me.cmbModbusParity.Size = New System.Drawing.Size(180, 21)
        Me.cmbModbusParity.TabIndex = 2
        Me.cmbModbusParity.Items.AddRange(New Object() {"None", "Odd", "Even"})
        '
        'numModbusAddr
        '
        Me.numModbusAddr.Location = New System.Drawing.Point(20, 140)
        Me.numModbusAddr.Maximum = New Decimal(New Integer() {247, 0, 0, 0})
        Me.numModbusAddr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numModbusAddr.Name = "numModbusAddr"
        Me.numModbusAddr.Size = New System.Drawing.Size(120, 20)
        Me.numModbusAddr.TabIndex = 3
        Me.numModbusAddr.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.DratefenGroupBox8)
        Me.TabPage9.Controls.Add(Me.DratefenGroupBoxProtocol)
        Me.TabPage9.Controls.Add(Me.cmbMBon)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(616, 334)
        Me.TabPage9.TabIndex = 12
        '
        'cmbMBon
        '
        Me.cmbMBon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMBon.Location = New System.Drawing.Point(20, 20)
        Me.cmbMBon.Name = "cmbMBon"
        Me.cmbMBon.Size = New System.Drawing.Size(250, 21)
        Me.cmbMBon.TabIndex = 0
        Me.cmbMBon.Items.AddRange(New Object() {"Modbus configuration off", "Modbus configuration on"})
        '
        'DratefenGroupBoxProtocol
        '
        Me.DratefenGroupBoxProtocol.Controls.Add(Me.ComboBoxNewBaud)
        Me.DratefenGroupBoxProtocol.Controls.Add(Me.NumericUpDownModbusNewAddr)
        Me.DratefenGroupBoxProtocol.Location = New System.Drawing.Point(10, 60)
        Me.DratefenGroupBoxProtocol.Name = "DratefenGroupBoxProtocol"
        Me.DratefenGroupBoxProtocol.Size = New System.Drawing.Size(300, 110)
        Me.DratefenGroupBoxProtocol.TabIndex = 1
        Me.DratefenGroupBoxProtocol.Text = "Modbus protocol"
        '
        'NumericUpDownModbusNewAddr
        '
        Me.NumericUpDownModbusNewAddr.Location = New System.Drawing.Point(20, 30)
        Me.NumericUpDownModbusNewAddr.Maximum = New Decimal(New Integer() {247, 0, 0, 0})
        Me.NumericUpDownModbusNewAddr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownModbusNewAddr.Name = "NumericUpDownModbusNewAddr"
        Me.NumericUpDownModbusNewAddr.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDownModbusNewAddr.TabIndex = 0
        Me.NumericUpDownModbusNewAddr.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ComboBoxNewBaud
        '
        Me.ComboBoxNewBaud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxNewBaud.Location = New System.Drawing.Point(20, 65)
        Me.ComboBoxNewBaud.Name = "ComboBoxNewBaud"
        Me.ComboBoxNewBaud.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxNewBaud.TabIndex = 1
        Me.ComboBoxNewBaud.Items.AddRange(New Object() {"1200 baud", "2400 baud", "4800 baud", "9600 baud", "19200 baud", "38400 baud", "57600 baud", "115200 baud"})
        '
        'DratefenGroupBox8
        '
        Me.DratefenGroupBox8.Controls.Add(Me.ComboBoxTipoFloatingPoint)
        Me.DratefenGroupBox8.Location = New System.Drawing.Point(320, 60)
        Me.DratefenGroupBox8.Name = "DratefenGroupBox8"
        Me.DratefenGroupBox8.Size = New System.Drawing.Size(270, 110)
        Me.DratefenGroupBox8.TabIndex = 2
        Me.DratefenGroupBox8.Text = "Floating point"
        '
        'ComboBoxTipoFloatingPoint
        '
        Me.ComboBoxTipoFloatingPoint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTipoFloatingPoint.Location = New System.Drawing.Point(20, 30)
        Me.ComboBoxTipoFloatingPoint.Name = "ComboBoxTipoFloatingPoint"
        Me.ComboBoxTipoFloatingPoint.Size = New System.Drawing.Size(200, 21)
        Me.ComboBoxTipoFloatingPoint.TabIndex = 0
        Me.ComboBoxTipoFloatingPoint.Items.AddRange(New Object() {"High word first", "Low word first"})
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.DratefenGroupBox7)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(616, 334)
        Me.TabPage5.TabIndex = 13
        '
        'DratefenGroupBox7
        '
        Me.DratefenGroupBox7.Controls.Add(Me.NumericUpDownForzaturaVal4)
        Me.DratefenGroupBox7.Controls.Add(Me.LabelValoreRestituito4)
        Me.DratefenGroupBox7.Controls.Add(Me.ComboBoxComportamentoGuasto4)
        Me.DratefenGroupBox7.Controls.Add(Me.ComboBoxFiltraggio4)
        Me.DratefenGroupBox7.Controls.Add(Me.ComboBoxReiezioneFreqRete4)
        Me.DratefenGroupBox7.Controls.Add(Me.ComboBoxCompensazioneTerzoFilo4)
        Me.DratefenGroupBox7.Controls.Add(Me.ComboBoxUnitaMisura4)
        Me.DratefenGroupBox7.Controls.Add(Me.ComboBoxTipo4)
        Me.DratefenGroupBox7.Location = New System.Drawing.Point(10, 10)
        Me.DratefenGroupBox7.Name = "DratefenGroupBox7"
        Me.DratefenGroupBox7.Size = New System.Drawing.Size(580, 300)
        Me.DratefenGroupBox7.TabIndex = 0
        Me.DratefenGroupBox7.Text = "Input 4"
        '
        'ComboBoxTipo4
        '
        Me.ComboBoxTipo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTipo4.Location = New System.Drawing.Point(20, 30)
        Me.ComboBoxTipo4.Name = "ComboBoxTipo4"
        Me.ComboBoxTipo4.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxTipo4.TabIndex = 0
        Me.ComboBoxTipo4.Items.AddRange(New Object() {"Disabled", "Pt100", "Pt500", "Pt1000", "Ni100", "Ni1000"})
        '
        'ComboBoxUnitaMisura4
        '
        Me.ComboBoxUnitaMisura4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxUnitaMisura4.Location = New System.Drawing.Point(20, 70)
        Me.ComboBoxUnitaMisura4.Name = "ComboBoxUnitaMisura4"
        Me.ComboBoxUnitaMisura4.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxUnitaMisura4.TabIndex = 1
        Me.ComboBoxUnitaMisura4.Items.AddRange(New Object() {"°C", "Ohm"})
        '
        'ComboBoxCompensazioneTerzoFilo4
        '
        Me.ComboBoxCompensazioneTerzoFilo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompensazioneTerzoFilo4.Location = New System.Drawing.Point(20, 110)
        Me.ComboBoxCompensazioneTerzoFilo4.Name = "ComboBoxCompensazioneTerzoFilo4"
        Me.ComboBoxCompensazioneTerzoFilo4.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxCompensazioneTerzoFilo4.TabIndex = 2
        Me.ComboBoxCompensazioneTerzoFilo4.Items.AddRange(New Object() {"Third wire compensation off", "Third wire compensation on"})
        '
        'ComboBoxReiezioneFreqRete4
        '
        Me.ComboBoxReiezioneFreqRete4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxReiezioneFreqRete4.Location = New System.Drawing.Point(20, 150)
        Me.ComboBoxReiezioneFreqRete4.Name = "ComboBoxReiezioneFreqRete4"
        Me.ComboBoxReiezioneFreqRete4.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxReiezioneFreqRete4.TabIndex = 3
        Me.ComboBoxReiezioneFreqRete4.Items.AddRange(New Object() {"50 Hz rejection", "60 Hz rejection"})
        '
        'ComboBoxFiltraggio4
        '
        Me.ComboBoxFiltraggio4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFiltraggio4.Location = New System.Drawing.Point(20, 190)
        Me.ComboBoxFiltraggio4.Name = "ComboBoxFiltraggio4"
        Me.ComboBoxFiltraggio4.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxFiltraggio4.TabIndex = 4
        Me.ComboBoxFiltraggio4.Items.AddRange(New Object() {"Filter off", "Filter low", "Filter medium", "Filter high"})
        '
        'ComboBoxComportamentoGuasto4
        '
        Me.ComboBoxComportamentoGuasto4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxComportamentoGuasto4.Location = New System.Drawing.Point(300, 30)
        Me.ComboBoxComportamentoGuasto4.Name = "ComboBoxComportamentoGuasto4"
        Me.ComboBoxComportamentoGuasto4.Size = New System.Drawing.Size(250, 21)
        Me.ComboBoxComportamentoGuasto4.TabIndex = 5
        Me.ComboBoxComportamentoGuasto4.Items.AddRange(New Object() {"On fault: substitute value", "On fault: keep last value"})
        '
        'LabelValoreRestituito4
        '
        Me.LabelValoreRestituito4.Location = New System.Drawing.Point(300, 70)
        Me.LabelValoreRestituito4.Name = "LabelValoreRestituito4"
        Me.LabelValoreRestituito4.Size = New System.Drawing.Size(250, 20)
        Me.LabelValoreRestituito4.TabIndex = 6
        Me.LabelValoreRestituito4.Text = "Substitute value"
        '
        'NumericUpDownForzaturaVal4
        '
        Me.NumericUpDownForzaturaVal4.DecimalPlaces = 2
        Me.NumericUpDownForzaturaVal4.Location = New System.Drawing.Point(300, 95)
        Me.NumericUpDownForzaturaVal4.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownForzaturaVal4.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.NumericUpDownForzaturaVal4.Name = "NumericUpDownForzaturaVal4"
        Me.NumericUpDownForzaturaVal4.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDownForzaturaVal4.TabIndex = 7
        Me.NumericUpDownForzaturaVal4.Value = New Decimal(New Integer() {850, 0, 0, 0})
        '
        'TabPage6
        '
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(616, 334)
        Me.TabPage6.TabIndex = 14
        '
        'TabPage7
        '
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(616, 334)
        Me.TabPage7.TabIndex = 15
        '
        'TabPage8
        '
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(616, 334)
        Me.TabPage8.TabIndex = 16
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.pBarMult)
        Me.TabPage10.Controls.Add(Me.btn_sendClone)
        Me.TabPage10.Controls.Add(Me.numAddrSendMult)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(616, 334)
        Me.TabPage10.TabIndex = 17
        '
        'numAddrSendMult
        '
        Me.numAddrSendMult.Location = New System.Drawing.Point(20, 20)
        Me.numAddrSendMult.Maximum = New Decimal(New Integer() {247, 0, 0, 0})
        Me.numAddrSendMult.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numAddrSendMult.Name = "numAddrSendMult"
        Me.numAddrSendMult.Size = New System.Drawing.Size(120, 20)
        Me.numAddrSendMult.TabIndex = 0
        Me.numAddrSendMult.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btn_sendClone
        '
        Me.btn_sendClone.Location = New System.Drawing.Point(20, 60)
        Me.btn_sendClone.Name = "btn_sendClone"
        Me.btn_sendClone.Size = New System.Drawing.Size(200, 40)
        Me.btn_sendClone.TabIndex = 1
        Me.btn_sendClone.Text = "Send to this address"
        '
        'pBarMult
        '
        Me.pBarMult.Location = New System.Drawing.Point(20, 120)
        Me.pBarMult.Name = "pBarMult"
        Me.pBarMult.Size = New System.Drawing.Size(400, 23)
        Me.pBarMult.TabIndex = 2
        Me.pBarMult.Visible = False
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(10, 395)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(85, 28)
        Me.btnHelp.TabIndex = 2
        Me.btnHelp.Text = "Help"
        '
        'ButtonHome
        '
        Me.ButtonHome.Location = New System.Drawing.Point(100, 395)
        Me.ButtonHome.Name = "ButtonHome"
        Me.ButtonHome.Size = New System.Drawing.Size(85, 28)
        Me.ButtonHome.TabIndex = 3
        Me.ButtonHome.Text = "Home"
        '
        'btnIndietro
        '
        Me.btnIndietro.Location = New System.Drawing.Point(340, 395)
        Me.btnIndietro.Name = "btnIndietro"
        Me.btnIndietro.Size = New System.Drawing.Size(85, 28)
        Me.btnIndietro.TabIndex = 4
        Me.btnIndietro.Text = "< Back"
        '
        'btnAvanti
        '
        Me.btnAvanti.Location = New System.Drawing.Point(430, 395)
        Me.btnAvanti.Name = "btnAvanti"
        Me.btnAvanti.Size = New System.Drawing.Size(85, 28)
        Me.btnAvanti.TabIndex = 5
        Me.btnAvanti.Text = "Next >"
        '
        'txtStato
        '
        Me.txtStato.Location = New System.Drawing.Point(10, 430)
        Me.txtStato.Name = "txtStato"
        Me.txtStato.ReadOnly = True
        Me.txtStato.Size = New System.Drawing.Size(604, 20)
        Me.txtStato.TabIndex = 6
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Timer3
        '
        Me.Timer3.Interval = 50
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'Procedura_guidata
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 461)
        Me.Controls.Add(Me.txtStato)
        Me.Controls.Add(Me.btnAvanti)
        Me.Controls.Add(Me.btnIndietro)
        Me.Controls.Add(Me.ButtonHome)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Procedura_guidata"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EasyZC4RTD"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage35.ResumeLayout(False)
        Me.TabPage35.PerformLayout()
        Me.TabPage30.ResumeLayout(False)
        Me.TabPage30.PerformLayout()
        Me.TabPage31.ResumeLayout(False)
        Me.TabPage31.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage26.ResumeLayout(False)
        Me.TabPage26.PerformLayout()
        Me.TabPage27.ResumeLayout(False)
        Me.TabPage27.PerformLayout()
        Me.TabPage28.ResumeLayout(False)
        Me.TabPage28.PerformLayout()
        Me.TabPage29.ResumeLayout(False)
        Me.TabPage29.PerformLayout()
        Me.TabPage33.ResumeLayout(False)
        Me.TabPage33.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.DratefenGroupBox18.ResumeLayout(False)
        Me.DratefenGroupBox18.PerformLayout()
        Me.DratefenGroupBox11.ResumeLayout(False)
        Me.DratefenGroupBox11.PerformLayout()
        Me.DratefenGroupBox5.ResumeLayout(False)
        Me.DratefenGroupBox5.PerformLayout()
        Me.DratefenGroupBox6.ResumeLayout(False)
        Me.DratefenGroupBox6.PerformLayout()
        Me.DratefenGroupBox7.ResumeLayout(False)
        Me.DratefenGroupBox7.PerformLayout()
        Me.DratefenGroupBox1.ResumeLayout(False)
        Me.DratefenGroupBox1.PerformLayout()
        Me.gboxIN1.ResumeLayout(False)
        Me.gboxIN1.PerformLayout()
        Me.gboxIN2.ResumeLayout(False)
        Me.gboxIN2.PerformLayout()
        Me.gboxIN3.ResumeLayout(False)
        Me.gboxIN3.PerformLayout()
        Me.gboxIN4.ResumeLayout(False)
        Me.gboxIN4.PerformLayout()
        Me.DratefenGroupBoxProtocol.ResumeLayout(False)
        Me.DratefenGroupBoxProtocol.PerformLayout()
        Me.DratefenGroupBox8.ResumeLayout(False)
        Me.DratefenGroupBox8.PerformLayout()
        CType(Me.NumericUpDownForzaturaVal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownForzaturaVal2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownForzaturaVal3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownForzaturaVal4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchAddr10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGuastoSensore1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGuastoCanale1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGuastoSensore2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGuastoCanale2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGuastoSensore3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGuastoCanale3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGuastoSensore4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGuastoCanale4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numModbusAddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownModbusNewAddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAddrSendMult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox38 As System.Windows.Forms.RichTextBox
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents RichTextBox39 As System.Windows.Forms.RichTextBox
    Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents RichTextBox40 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox41 As System.Windows.Forms.RichTextBox
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox42 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox43 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox44 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox45 As System.Windows.Forms.RichTextBox
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox46 As System.Windows.Forms.RichTextBox
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents RichTextBox47 As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents RichTextBox48 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox49 As System.Windows.Forms.RichTextBox
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents RichTextBox50 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox51 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox52 As System.Windows.Forms.RichTextBox
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    Friend WithEvents RichTextBox53 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox54 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox55 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox56 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox57 As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox22 As System.Windows.Forms.ComboBox
    Friend WithEvents RichTextBox58 As System.Windows.Forms.RichTextBox
    Friend WithEvents ComboBox23 As System.Windows.Forms.ComboBox
    Friend WithEvents RichTextBox59 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox60 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox61 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox24 As System.Windows.Forms.ComboBox
    Friend WithEvents RichTextBox62 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox63 As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents RichTextBox64 As System.Windows.Forms.RichTextBox
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox25 As System.Windows.Forms.ComboBox
    Friend WithEvents RichTextBox65 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox66 As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents RichTextBox67 As System.Windows.Forms.RichTextBox
    Friend WithEvents NumericUpDown12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RichTextBox68 As System.Windows.Forms.RichTextBox
    Friend WithEvents ComboBox26 As System.Windows.Forms.ComboBox
    Friend WithEvents RichTextBox69 As System.Windows.Forms.RichTextBox
    Friend WithEvents NumericUpDown13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RichTextBox70 As System.Windows.Forms.RichTextBox
    Friend WithEvents NumericUpDown14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RichTextBox71 As System.Windows.Forms.RichTextBox
    Friend WithEvents ComboBox27 As System.Windows.Forms.ComboBox
    Friend WithEvents RichTextBox72 As System.Windows.Forms.RichTextBox
    Friend WithEvents ComboBox28 As System.Windows.Forms.ComboBox
    Friend WithEvents RichTextBox73 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox74 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox25 As System.Windows.Forms.RichTextBox
    Friend WithEvents btnIndietro As System.Windows.Forms.Button
    Friend WithEvents btnAvanti As System.Windows.Forms.Button
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents txtStato As System.Windows.Forms.TextBox
    Friend WithEvents LinguaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonHome As System.Windows.Forms.Button
    Friend WithEvents ControllaAggiornamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage13 As EasyZC4RTD.DratefenTabPage
    Friend WithEvents TabPage14 As DratefenTabPage
    Friend WithEvents TabPage15 As DratefenTabPage
    Friend WithEvents GroupBox17 As DratefenGroupBox
    Friend WithEvents GroupBox18 As DratefenGroupBox
    Friend WithEvents TabPage16 As DratefenTabPage
    Friend WithEvents GroupBox19 As DratefenGroupBox
    Friend WithEvents TabPage17 As DratefenTabPage
    Friend WithEvents TrackBar1 As DratefenTrackBar
    Friend WithEvents TabPage18 As DratefenTabPage
    Friend WithEvents GroupBox20 As DratefenGroupBox
    Friend WithEvents GroupBox21 As DratefenGroupBox
    Friend WithEvents TabPage19 As DratefenTabPage
    Friend WithEvents GroupBox22 As DratefenGroupBox
    Friend WithEvents TabPage20 As DratefenTabPage
    Friend WithEvents GroupBox23 As DratefenGroupBox
    Friend WithEvents GroupBox24 As DratefenGroupBox
    Friend WithEvents TrackBar2 As DratefenTrackBar
    Friend WithEvents TabPage21 As DratefenTabPage
    Friend WithEvents GroupBox25 As DratefenGroupBox
    Friend WithEvents GroupBox26 As DratefenGroupBox
    Friend WithEvents TabPage22 As DratefenTabPage
    Friend WithEvents GroupBox27 As DratefenGroupBox
    Friend WithEvents GroupBox28 As DratefenGroupBox
    Friend WithEvents TabPage23 As DratefenTabPage
    Friend WithEvents GroupBox29 As DratefenGroupBox
    Friend WithEvents GroupBox30 As DratefenGroupBox
    Friend WithEvents GroupBox31 As DratefenGroupBox
    Friend WithEvents GroupBox32 As DratefenGroupBox
    Friend WithEvents GroupBox33 As DratefenGroupBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WorkDirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinguaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformazioniToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ControllaAggiornamentoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NumericUpDown16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown17 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown18 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown19 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TabPage8 As EasyZC4RTD.DratefenTabPage
    Friend WithEvents TabPage6 As EasyZC4RTD.DratefenTabPage
    Friend WithEvents TabPage5 As EasyZC4RTD.DratefenTabPage
    Friend WithEvents TabPage7 As EasyZC4RTD.DratefenTabPage
    Friend WithEvents DratefenGroupBoxProtocol As EasyZC4RTD.DratefenGroupBox
    Friend WithEvents NumericUpDownModbusNewAddr As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxNewBaud As System.Windows.Forms.ComboBox
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As EasyZC4RTD.DratefenTabPage
    Friend WithEvents cmbModbusCom As System.Windows.Forms.ComboBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents cmbModbusParity As System.Windows.Forms.ComboBox
    Friend WithEvents cmbModbusBaud As System.Windows.Forms.ComboBox
    Friend WithEvents numModbusAddr As System.Windows.Forms.NumericUpDown
    Friend WithEvents TabPage33 As EasyZC4RTD.DratefenTabPage
    Friend WithEvents PictureBoxGuastoSensore1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents gboxIN1 As DratefenGroupBox
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents TabPage29 As DratefenTabPage
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pBar3 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnSendStrum As System.Windows.Forms.Button
    Friend WithEvents btnChangeCfg As System.Windows.Forms.Button
    Friend WithEvents TabPage28 As DratefenTabPage
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents pBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnLoadStrum As System.Windows.Forms.Button
    Friend WithEvents btnLoadFile As System.Windows.Forms.Button
    Friend WithEvents TabPage27 As DratefenTabPage
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnTestCfg As System.Windows.Forms.Button
    Friend WithEvents btnModCfg As System.Windows.Forms.Button
    Friend WithEvents btnNuovaCfg As System.Windows.Forms.Button
    Friend WithEvents TabPage26 As DratefenTabPage
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents ButtonTornaMenuCfg As System.Windows.Forms.Button
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents btnSaveCfgFile As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As DratefenTabPage
    Friend WithEvents TabPage3 As DratefenTabPage
    Friend WithEvents TabPage2 As DratefenTabPage
    Friend WithEvents DratefenGroupBox11 As DratefenGroupBox
    Friend WithEvents ComboBoxTipo1 As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents TabPage31 As DratefenTabPage
    Friend WithEvents Label107 As Label
    Friend WithEvents Label106 As Label
    Friend WithEvents btnStopRicAut As Button
    Friend WithEvents pBarRicercaAut As ProgressBar
    Friend WithEvents TabPage30 As DratefenTabPage
    Friend WithEvents Label85 As Label
    Friend WithEvents Label137 As Label
    Friend WithEvents Label136 As Label
    Friend WithEvents Label104 As Label
    Friend WithEvents Label103 As Label
    Friend WithEvents Label102 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents btnOffline As Button
    Friend WithEvents btnRicercaAut As Button
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents TabPage35 As DratefenTabPage
    Friend WithEvents Label124 As Label
    Friend WithEvents Label_versione As Label
    Friend WithEvents Label123 As Label
    Friend WithEvents TabControl1 As DratefenTabControl
    Friend WithEvents DratefenGroupBox18 As DratefenGroupBox
    Friend WithEvents Label115 As Label
    Friend WithEvents btnRicercaMan As Button
    Friend WithEvents Label116 As Label
    Friend WithEvents TabPage9 As DratefenTabPage
    Friend WithEvents Label89 As Label
    Friend WithEvents ComboBoxNewParity As System.Windows.Forms.ComboBox
    Friend WithEvents Label119 As Label
    Friend WithEvents GroupBox43 As DratefenGroupBox
    Friend WithEvents Label148 As Label
    Friend WithEvents cmbMBon As ComboBox
    Friend WithEvents Label162 As Label
    Friend WithEvents Label166 As Label
    Friend WithEvents Label168 As Label
    Friend WithEvents btnSendMultipleStrum As Button
    Friend WithEvents Label169 As Label
    Friend WithEvents Label170 As Label
    Friend WithEvents Label173 As Label
    Friend WithEvents Label175 As Label
    Friend WithEvents Label176 As Label
    Friend WithEvents Label177 As Label
    Friend WithEvents Label178 As Label
    Friend WithEvents pBarMult As ProgressBar
    Friend WithEvents Label179 As Label
    Friend WithEvents Label180 As Label
    Friend WithEvents Label181 As Label
    Friend WithEvents numAddrSendMult As NumericUpDown
    Friend WithEvents btn_sendClone As Button
    Friend WithEvents Label191 As Label
    Friend WithEvents Label193 As Label
    Friend WithEvents TextBoxMisuraFloat1 As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents Btn_InviaCfg As Button
    Friend WithEvents TextBoxResistenzaFilo1 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents DratefenGroupBox1 As DratefenGroupBox
    Friend WithEvents LabelBaud As Label
    Friend WithEvents LabelAddr As Label
    Friend WithEvents picSwitchAddr3 As PictureBox
    Friend WithEvents labelSwitchAddr8 As Label
    Friend WithEvents picSwitchAddr2 As PictureBox
    Friend WithEvents picSwitchAddr9 As PictureBox
    Friend WithEvents picSwitchAddr1 As PictureBox
    Friend WithEvents labelSwitchAddr7 As Label
    Friend WithEvents picSwitchAddr10 As PictureBox
    Friend WithEvents picSwitchAddr4 As PictureBox
    Friend WithEvents labelSwitchAddr6 As Label
    Friend WithEvents picSwitchAddr5 As PictureBox
    Friend WithEvents labelSwitchAddr9 As Label
    Friend WithEvents picSwitchAddr6 As PictureBox
    Friend WithEvents labelSwitchAddr5 As Label
    Friend WithEvents picSwitchAddr7 As PictureBox
    Friend WithEvents labelSwitchAddr10 As Label
    Friend WithEvents picSwitchAddr8 As PictureBox
    Friend WithEvents labelSwitchAddr4 As Label
    Friend WithEvents labelSwitchAddr1 As Label
    Friend WithEvents labelSwitchAddr3 As Label
    Friend WithEvents labelSwitchAddr2 As Label
    Friend WithEvents DratefenGroupBox4 As DratefenGroupBox
    Friend WithEvents PictureBox15 As PictureBox
    Friend WithEvents Label132 As Label
    Friend WithEvents PictureBox16 As PictureBox
    Friend WithEvents PictureBox17 As PictureBox
    Friend WithEvents PictureBox18 As PictureBox
    Friend WithEvents Label134 As Label
    Friend WithEvents PictureBox19 As PictureBox
    Friend WithEvents PictureBox20 As PictureBox
    Friend WithEvents Label135 As Label
    Friend WithEvents PictureBox21 As PictureBox
    Friend WithEvents Label140 As Label
    Friend WithEvents PictureBox22 As PictureBox
    Friend WithEvents Label141 As Label
    Friend WithEvents PictureBox23 As PictureBox
    Friend WithEvents Label142 As Label
    Friend WithEvents PictureBox24 As PictureBox
    Friend WithEvents Label143 As Label
    Friend WithEvents Label144 As Label
    Friend WithEvents Label145 As Label
    Friend WithEvents Label146 As Label
    Friend WithEvents pBar1 As ProgressBar
    Friend WithEvents Label130 As Label
    Friend WithEvents ComboBoxCompensazioneTerzoFilo1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxUnitaMisura1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents ComboBoxFiltraggio1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label147 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents DratefenGroupBox5 As DratefenGroupBox
    Friend WithEvents Label14 As Label
    Friend WithEvents ComboBoxCompensazioneTerzoFilo2 As ComboBox
    Friend WithEvents ComboBoxUnitaMisura2 As ComboBox
    Friend WithEvents Label41 As Label
    Friend WithEvents ComboBoxTipo2 As ComboBox
    Friend WithEvents Label43 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents ComboBoxFiltraggio2 As ComboBox
    Friend WithEvents Label53 As Label
    Friend WithEvents DratefenGroupBox6 As DratefenGroupBox
    Friend WithEvents Label56 As Label
    Friend WithEvents ComboBoxCompensazioneTerzoFilo3 As ComboBox
    Friend WithEvents ComboBoxUnitaMisura3 As ComboBox
    Friend WithEvents Label57 As Label
    Friend WithEvents ComboBoxTipo3 As ComboBox
    Friend WithEvents Label58 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents ComboBoxFiltraggio3 As ComboBox
    Friend WithEvents Label60 As Label
    Friend WithEvents DratefenGroupBox7 As DratefenGroupBox
    Friend WithEvents Label64 As Label
    Friend WithEvents ComboBoxCompensazioneTerzoFilo4 As ComboBox
    Friend WithEvents ComboBoxUnitaMisura4 As ComboBox
    Friend WithEvents Label65 As Label
    Friend WithEvents ComboBoxTipo4 As ComboBox
    Friend WithEvents Label66 As Label
    Friend WithEvents Label67 As Label
    Friend WithEvents ComboBoxFiltraggio4 As ComboBox
    Friend WithEvents Label73 As Label
    Friend WithEvents ComboBoxComportamentoGuasto1 As ComboBox
    Friend WithEvents Label76 As Label
    Friend WithEvents LabelValoreRestituito1 As Label
    Friend WithEvents NumericUpDownForzaturaVal1 As NumericUpDown
    Friend WithEvents LabelValoreRestituito2 As Label
    Friend WithEvents NumericUpDownForzaturaVal2 As NumericUpDown
    Friend WithEvents ComboBoxComportamentoGuasto2 As ComboBox
    Friend WithEvents Label79 As Label
    Friend WithEvents LabelValoreRestituito3 As Label
    Friend WithEvents NumericUpDownForzaturaVal3 As NumericUpDown
    Friend WithEvents ComboBoxComportamentoGuasto3 As ComboBox
    Friend WithEvents Label84 As Label
    Friend WithEvents LabelValoreRestituito4 As Label
    Friend WithEvents NumericUpDownForzaturaVal4 As NumericUpDown
    Friend WithEvents ComboBoxComportamentoGuasto4 As ComboBox
    Friend WithEvents Label88 As Label
    Friend WithEvents gboxIN3 As DratefenGroupBox
    Friend WithEvents DratefenGroupBox10 As DratefenGroupBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label62 As Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As Label
    Friend WithEvents gboxIN2 As DratefenGroupBox
    Friend WithEvents gboxIN4 As DratefenGroupBox
    Friend WithEvents DratefenGroupBox13 As DratefenGroupBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As Label
    Friend WithEvents Label87 As Label
    Friend WithEvents PictureBoxGuastoCanale1 As PictureBox
    Friend WithEvents PictureBoxGuastoCanale2 As PictureBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBoxResistenzaFilo2 As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents TextBoxMisuraFloat2 As TextBox
    Friend WithEvents Label74 As Label
    Friend WithEvents PictureBoxGuastoSensore2 As PictureBox
    Friend WithEvents Label82 As Label
    Friend WithEvents PictureBoxGuastoCanale4 As PictureBox
    Friend WithEvents Label80 As Label
    Friend WithEvents TextBoxResistenzaFilo4 As TextBox
    Friend WithEvents Label83 As Label
    Friend WithEvents TextBoxMisuraFloat4 As TextBox
    Friend WithEvents Label90 As Label
    Friend WithEvents PictureBoxGuastoSensore4 As PictureBox
    Friend WithEvents Label91 As Label
    Friend WithEvents PictureBoxGuastoCanale3 As PictureBox
    Friend WithEvents Label16 As Label
    Friend WithEvents TextBoxResistenzaFilo3 As TextBox
    Friend WithEvents Label47 As Label
    Friend WithEvents TextBoxMisuraFloat3 As TextBox
    Friend WithEvents Label77 As Label
    Friend WithEvents PictureBoxGuastoSensore3 As PictureBox
    Friend WithEvents Label78 As Label
    Friend WithEvents pBarReading As ProgressBar
    Friend WithEvents NumericUpDownModbusDelayResponse As NumericUpDown
    Friend WithEvents Label131 As Label
    Friend WithEvents ComboBoxReiezioneFreqRete1 As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBoxReiezioneFreqRete2 As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents ComboBoxReiezioneFreqRete3 As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents ComboBoxReiezioneFreqRete4 As ComboBox
    Friend WithEvents DratefenGroupBox8 As DratefenGroupBox
    Friend WithEvents ComboBoxTipoFloatingPoint As ComboBox
    Friend WithEvents Label71 As Label
    Friend WithEvents Label15 As Label
End Class
