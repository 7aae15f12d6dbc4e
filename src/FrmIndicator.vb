''' <summary>
''' Form that on load sets its label text from a language lookup.
''' </summary>
Public Class FrmIndicator
    Private Sub FrmIndicator_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = Language.GetLangbyKey("")
    End Sub
End Class
