' Stand-in for the PowerPacks PrintForm component, which is not to be had here. It holds only the
' members that ViewData's designer sets; nothing in the program prints through it.
Namespace Global.Microsoft.VisualBasic.PowerPacks.Printing
    Public Class PrintForm
        Inherits System.ComponentModel.Component

        Public Form As System.Windows.Forms.Form
        Public PrintAction As System.Drawing.Printing.PrintAction
        Public PrinterSettings As System.Drawing.Printing.PrinterSettings
        Public PrintFileName As String

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub
    End Class
End Namespace
