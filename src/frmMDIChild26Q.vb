''' <summary>
''' Runs one document window around the text control tx, whose edits set the program-wide
''' FormModified flag and whose editing, printing and header-footer commands are reached through the
''' public methods. FileSave writes the body as RTF when the window has a file name. Otherwise it
''' goes through FileHandler.FileSaveAs, which sets the name and calls FileSave again. The header
''' and footer methods only move tx between its parts: the body (None), header, footer and their
''' first-page forms. Closing waits on PageSetup.CheckFormSave and the shared ClosingOption, and the
''' last window to close turns the parent's document buttons off.
''' </summary>
Public Class frmMDIChild26Q
    ''' <summary>
    ''' Shared by all document windows and read in FormClosing right after PageSetup.CheckFormSave,
    ''' so it is expected to hold that check's answer as a MsgBoxResult value.
    ''' </summary>
    Public Shared ClosingOption As Integer
    ''' <summary>
    ''' Empty until a file is opened or chosen in Save As; FileSave treats empty as never saved.
    ''' </summary>
    Public FileName As String = ""

    Private Sub tx_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tx.TextChanged
        ' The flag is one for the whole program, not for this window; FileSave and ShowDocument
        ' set it back to 0.
        FormModified = 1
    End Sub

    Public Sub FileSave()
        ' With no name, Save As asks for a path and, if one is chosen, calls back here with the
        ' name set, so the Else branch runs.
        If FileName = "" Then
            FileHandler.FileSaveAs()
        Else
            ' Returns to the body first, so the body is what gets written whatever part is being
            ' edited, and the window is left on the body.
            tx.HeaderFooter = TXTextControl.HeaderFooterType.None
            tx.SaveFile(FileName, RichTextBoxStreamType.RichText)
            ' A SaveFile that throws never reaches this line, so the document stays marked
            ' changed.
            FormModified = 0
        End If
    End Sub

    Public Sub PrintPreview()
        tx.PrintPreview(Me.Text)
    End Sub

    Public Sub Print()
        tx.Print(Me.Text)
    End Sub

    Public Sub Cut()
        tx.Cut()
    End Sub

    Public Sub Copy()
        tx.Copy()
    End Sub

    Public Sub Paste()
        tx.Paste()
    End Sub

    Public Sub Undo()
        tx.Undo()
    End Sub

    Public Sub Redo()
        tx.Redo()
        ' Mono's RichTextBox shows a redone change only once it repaints.
        tx.Invalidate()
    End Sub

    Public Sub Find()
        tx.Find()
    End Sub

    Public Sub HeaderAttributes()
        ' Toggles body and header; from a footer or a first-page part it also returns to the body.
        If tx.HeaderFooter = TXTextControl.HeaderFooterType.None Then
            tx.HeaderFooter = TXTextControl.HeaderFooterType.Header
        Else
            tx.HeaderFooter = TXTextControl.HeaderFooterType.None
        End If
    End Sub

    Public Sub SwitchBetweenHeaderAndFooter()
        ' Pairs each header with its footer; on the body nothing changes.
        Select Case tx.HeaderFooter
            Case TXTextControl.HeaderFooterType.Header
                tx.HeaderFooter = TXTextControl.HeaderFooterType.Footer
            Case TXTextControl.HeaderFooterType.Footer
                tx.HeaderFooter = TXTextControl.HeaderFooterType.Header
            Case TXTextControl.HeaderFooterType.FirstPageHeader
                tx.HeaderFooter = TXTextControl.HeaderFooterType.FirstPageFooter
            Case TXTextControl.HeaderFooterType.FirstPageFooter
                tx.HeaderFooter = TXTextControl.HeaderFooterType.FirstPageHeader
        End Select
    End Sub

    Public Sub GoToFirstPage()
        ' Only a plain header or footer moves; the body and first-page parts stay as they are.
        Select Case tx.HeaderFooter
            Case TXTextControl.HeaderFooterType.Header
                tx.HeaderFooter = TXTextControl.HeaderFooterType.FirstPageHeader
            Case TXTextControl.HeaderFooterType.Footer
                tx.HeaderFooter = TXTextControl.HeaderFooterType.FirstPageFooter
        End Select
    End Sub

    Public Sub GoToDefault()
        ' Inverse of GoToFirstPage: only first-page parts move back to their plain forms.
        Select Case tx.HeaderFooter
            Case TXTextControl.HeaderFooterType.FirstPageHeader
                tx.HeaderFooter = TXTextControl.HeaderFooterType.Header
            Case TXTextControl.HeaderFooterType.FirstPageFooter
                tx.HeaderFooter = TXTextControl.HeaderFooterType.Footer
        End Select
    End Sub

    Private Sub frmMDIChild26Q_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        PageSetup.CheckFormSave()
        ' Only Cancel stops the close; Yes and No both let the window go.
        e.Cancel = (ClosingOption = MsgBoxResult.Cancel)
    End Sub

    Private Sub frmMDIChild26Q_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim ParentForm As frmMDIParent = MdiParent
        ' The buttons go off only when no document window is left; closing one of two keeps them
        ' on.
        If Not ParentForm.MdiChildren.Any(Function(Child) TypeOf Child Is frmMDIChild26Q) Then
            ParentForm.Handler.DisableToolbarButtons()
            ParentForm.Handler.HeaderFooterButtonEnable(False)
        End If
    End Sub
End Class
