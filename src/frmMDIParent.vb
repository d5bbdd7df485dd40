''' <summary>
''' Runs the main MDI window, which owns the ToolbarHandler that shows, enables and dispatches the
''' toolbar, and opens the document windows. Load wires the handler to this form and its toolbar and
''' starts with the document buttons off. If three access-point values were given, it gets the
''' action point and guidance pages onto disk and opens the form file. Every new or opened document
''' passes through ShowDocument, which parents it here, clears FormModified and turns on the normal
''' or the access-point buttons. A toolbar click becomes a button index that goes to the normal
''' dispatcher, or to the access-point one once a form file was set at start.
''' </summary>
Public Class frmMDIParent
    ''' <summary>
    ''' One handler for the window's whole life; Load sets its MainForm and MainFormToolbar before
    ''' the first enable or disable call.
    ''' </summary>
    Public Handler As New ToolbarHandler

    Private Sub frmMDIParent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Handler.MainForm = Me
        Handler.MainFormToolbar = toolBar1
        Handler.DisableToolbarButtons()
        Handler.HeaderFooterButtonEnable(False)

        ' Started from an access point: the form file, its action point and its guidance note.
        If ToolbarHandler.LstFormInfo IsNot Nothing AndAlso ToolbarHandler.LstFormInfo.Length = 3 Then
            ToolbarHandler.FormFileName = ToolbarHandler.LstFormInfo(0)
            ToolbarHandler.ActionPoint = ToolbarHandler.LstFormInfo(1)
            ToolbarHandler.GuidanceNote = ToolbarHandler.LstFormInfo(2)
            ' Both pages are put on disk before the form opens; the tests show a page under a
            ' missing folder being taken from a zip of that folder's name beside it.
            ExtractOtherData(ToolbarHandler.ActionPoint)
            ExtractOtherData(ToolbarHandler.GuidanceNote)
            ' Opened as an access point, so the access-point buttons are enabled rather than the
            ' normal ones.
            OpenForm(ToolbarHandler.FormFileName, True)
        End If
    End Sub

    Private Sub toolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles toolBar1.ButtonClick
        ' The index counts the buttons only, as the handler's Select Case does.
        Dim Index As Integer = 0
        For Each Button As ToolBarButton In toolBar1.Buttons
            If Button Is e.Button Then Exit For
            ' With buttons A, a separator and B, a click on B gives index 1, not 2.
            If Button.Style <> ToolBarButtonStyle.Separator Then Index += 1
        Next
        ' An empty FormFileName means a normal start; after an access point start it stays set,
        ' and the handler also gets the active title, or an empty one when no window is active.
        If ToolbarHandler.FormFileName = "" Then
            Handler.ToolbarClickEventHandler(Index)
        ElseIf ActiveMdiChild Is Nothing Then
            Handler.AccessPointToolbarClickEventHandler(Index, "")
        Else
            Handler.AccessPointToolbarClickEventHandler(Index, ActiveMdiChild.Text)
        End If
    End Sub

    Public Sub FileNew()
        ' The new window keeps an empty FileName, so its first save goes through Save As.
        ShowDocument(New frmMDIChild26Q, False)
    End Sub

    Public Sub FileOpen(ByVal FromAccessPoint As Boolean)
        Dim OpenDialog As New OpenFileDialog
        OpenDialog.Filter = "Rich Text Format (*.rtf)|*.rtf"
        If OpenDialog.ShowDialog() = DialogResult.OK Then
            OpenForm(OpenDialog.FileName, FromAccessPoint)
        End If
    End Sub

    Private Sub OpenForm(ByVal FileName As String, ByVal FromAccessPoint As Boolean)
        Dim ChildForm As New frmMDIChild26Q
        ' LoadFile runs before the window is parented or shown, so a file that is not valid RTF
        ' throws here and no window is added.
        ChildForm.tx.LoadFile(FileName, RichTextBoxStreamType.RichText)
        ChildForm.FileName = FileName
        ' The title is the file name without folder or extension, e.g. C:\x\form26q.rtf gives
        ' form26q.
        ChildForm.Text = IO.Path.GetFileNameWithoutExtension(FileName)
        ShowDocument(ChildForm, FromAccessPoint)
    End Sub

    ' A new document window, titled "Untitled" until a file names it, shown unmodified.
    Private Sub ShowDocument(ByVal ChildForm As frmMDIChild26Q, ByVal FromAccessPoint As Boolean)
        ChildForm.MdiParent = Me
        ChildForm.Show()
        ' Cleared after the window is shown, so the TextChanged raised by LoadFile does not count
        ' as an edit.
        FormModified = 0
        If FromAccessPoint Then
            ' The access-point buttons are given the document's title.
            Handler.EnableAccessPointToolbarButtons(ChildForm.Text)
        Else
            Handler.EnableToolbarButtons()
        End If
        ' Header and footer buttons go on after either kind of start.
        Handler.HeaderFooterButtonEnable(True)
    End Sub

    Private Sub mnuPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPageSetup.Click
        ' With no document open, the menu does nothing.
        If ActiveMdiChild IsNot Nothing Then
            Dim Setup As New PageSetup
            Setup.ShowDialog(CType(ActiveMdiChild, frmMDIChild26Q).tx)
        End If
    End Sub

    Private Sub mnuCAInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCAInformation.Click
        ' Made an MDI child before it shows: under Mono, Load making it one leaves it failing when it closes.
        FrmCAInformation.MdiParent = Me
        FrmCAInformation.Show()
    End Sub
End Class
