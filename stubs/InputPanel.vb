' Stand-in for Microsoft.WindowsCE.Forms.InputPanel, the handheld's soft keyboard (a device): a
' plain component whose Enabled the forms switch on and off.
Namespace Microsoft.WindowsCE.Forms

    Public Class InputPanel
        Inherits System.ComponentModel.Component

        Public Property Enabled As Boolean
    End Class

End Namespace
