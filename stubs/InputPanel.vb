' Stand-in for Microsoft.WindowsCE.Forms.InputPanel, the soft keyboard of a Windows Mobile device.
' A desktop has a real keyboard; the form only creates the panel.
Namespace Microsoft.WindowsCE.Forms

    Public Class InputPanel
    End Class

End Namespace
