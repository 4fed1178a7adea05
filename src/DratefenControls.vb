''' <summary>
''' The wizard's own container controls; the designer declares its pages, group boxes, track
''' bars and tab control with these names.
''' </summary>
Public Class DratefenTabPage
    Inherits System.Windows.Forms.TabPage
End Class

Public Class DratefenGroupBox
    Inherits System.Windows.Forms.GroupBox
End Class

Public Class DratefenTrackBar
    Inherits System.Windows.Forms.TrackBar
End Class

Public Class DratefenTabControl
    Inherits System.Windows.Forms.TabControl

    ' nuovaTab takes the only page off before it adds the next one. When the focused button was
    ' on that page, the focus moves to this control, and Mono's TabControl then reads a selected
    ' page that is not there.
    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        If TabCount > 0 Then MyBase.OnEnter(e)
    End Sub
End Class
