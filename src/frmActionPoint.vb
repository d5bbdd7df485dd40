' Shows the page at the shared path in a browser control, hides instead of closing, and tries to
' delete that file once the form is shown and again after navigation.
Imports System.IO
Public Class frmActionPoint
    Public Shared sURLActionPoint As String = ""

    ''' <summary>
    ''' Cancelling the close after hiding keeps the form instance reusable.
    ''' </summary>
    Private Sub frmActionPoint_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Hide()
        Application.DoEvents()

        e.Cancel = True
    End Sub

    Private Sub frmActionPoint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WB_Action.ScriptErrorsSuppressed = True
        ' An empty path closes at load, which the closing handler turns into a hide.
        If sURLActionPoint <> "" Then
            WB_Action.Navigate(sURLActionPoint)
        Else
            Me.Close()
        End If
    End Sub

    Private Sub frmActionPoint_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            ' Any deletion failure is ignored; the Navigated handler tries again.
            File.Delete(sURLActionPoint)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub WB_Action_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles WB_Action.Navigated
        Try
            File.Delete(sURLActionPoint)
        Catch ex As Exception

        End Try
    End Sub
End Class
