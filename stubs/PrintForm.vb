' Stand-in for the PowerPacks PrintForm component, which no package registry serves.
' Only the members frmCyvibex uses. Print() takes an image of the form before it returns
' and prints it through System.Drawing.Printing, to the printer or to a preview.
Imports System.ComponentModel
Imports System.Drawing.Printing

Namespace Global.Microsoft.VisualBasic.PowerPacks.Printing

    Public Class PrintForm
        Inherits Component

        Public Property DocumentName As String
        Public Property Form As Form
        Public Property PrintAction As PrintAction
        Public Property PrinterSettings As PrinterSettings
        Public Property PrintFileName As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub Print()
            Dim image As New Bitmap(Form.ClientSize.Width, Form.ClientSize.Height)
            Form.DrawToBitmap(image, New Rectangle(0, 0, image.Width, image.Height))
            ' Mono draws a control without its children, so the visible ones follow, bottom first.
            For Each child As Control In Form.Controls.Cast(Of Control).Reverse()
                If child.Visible Then child.DrawToBitmap(image, child.Bounds)
            Next
            Dim doc As New PrintDocument
            doc.DocumentName = DocumentName
            If PrinterSettings IsNot Nothing Then doc.PrinterSettings = PrinterSettings
            AddHandler doc.PrintPage, Sub(sender As Object, e As PrintPageEventArgs) e.Graphics.DrawImage(image, e.MarginBounds.Location)
            If PrintAction = PrintAction.PrintToPreview Then
                Using preview As New PrintPreviewDialog
                    preview.Document = doc
                    preview.ShowDialog()
                End Using
            Else
                doc.Print()
            End If
        End Sub

    End Class

End Namespace
