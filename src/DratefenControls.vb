''' <summary>
''' The wizard's own container controls. They add nothing to the standard ones; the designer
''' declares its pages, group boxes, track bars and tab control with these names.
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
End Class
