' Shows the page at a shared path in a browser control and deletes the file at that path once the
' form is shown and again after navigation. Closing only hides the form, so the same instance can
' be reused.
Imports System.IO
Public Class frmGuidenotes
    Public Shared sURLFootNote As String = ""

    Private Sub frmGuidenotes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Hide()
        Application.DoEvents()

        ' Cancelling the close keeps the form instance alive.
        e.Cancel = True
    End Sub

    Private Sub frmGuidenotes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WB_Guide.ScriptErrorsSuppressed = True
        If sURLFootNote <> "" Then
            WB_Guide.Navigate(sURLFootNote)
        Else
            ' With no path set, this close is routed through FormClosing, which hides the form
            ' instead of closing it.
            Me.Close()
        End If
    End Sub

    Private Sub frmGuidenotes_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            ' Delete errors are swallowed, so showing the form never fails because the file could
            ' not be removed.
            File.Delete(sURLFootNote)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub WB_Guide_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles WB_Guide.Navigated
        Try
            ' Tries the delete again once the browser has navigated.
            File.Delete(sURLFootNote)
        Catch ex As Exception

        End Try
    End Sub
End Class
