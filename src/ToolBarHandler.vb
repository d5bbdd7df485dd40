''' <summary>
''' Routes clicks on the main MDI form's toolbar to the main form or to the active child form. It
''' also switches groups of toolbar buttons on and off. MainForm and MainFormToolbar must be
''' assigned before any method runs, because every method reads one of them. The two click handlers
''' share one index map. The access-point handler adds indexes 15 and 16, which open forms using the
''' shared ActionPoint and GuidanceNote strings, and it catches errors instead of letting them
''' propagate.
''' </summary>
Public Class ToolbarHandler
    ''' <summary>
    ''' Every button key used below must exist in this form's toolBar1; HeaderFooterButtonEnable
    ''' uses MainFormToolbar instead.
    ''' </summary>
    Public MainForm As frmMDIParent
#Region "MainFormToolBar"
    Public MainFormToolbar As System.Windows.Forms.ToolBar
#End Region


#Region "Global Variables"
    ''' <summary>
    ''' Shared fields have one copy for the whole process and start empty; LstFormInfo starts as
    ''' Nothing.
    ''' </summary>
    Public Shared FormFileName As String = String.Empty
    ''' <summary>
    ''' ActionPoint and GuidanceNote are read only when indexes 15 and 16 are clicked, so they must
    ''' be set before then.
    ''' </summary>
    Public Shared ActionPoint As String = String.Empty
    Public Shared GuidanceNote As String = String.Empty
    Public Shared ftnFootNoteFile As String = String.Empty
    Public Shared LstFormInfo() As String
#End Region

#Region "Private Function"
    ''' <summary>
    ''' Reverses DisableToolbarButtons, and also enables the toolbar itself, which
    ''' DisableToolbarButtons never turns off.
    ''' </summary>
    Public Sub EnableToolbarButtons()
        MainForm.toolBar1.Buttons("btn_preview").Enabled = True
        MainForm.toolBar1.Buttons("btn_print").Enabled = True
        MainForm.toolBar1.Buttons("btn_cut").Enabled = True
        MainForm.toolBar1.Buttons("btn_copy").Enabled = True
        MainForm.toolBar1.Buttons("btn_paste").Enabled = True
        MainForm.toolBar1.Buttons("btn_undo").Enabled = True
        MainForm.toolBar1.Buttons("btn_redo").Enabled = True
        MainForm.toolBar1.Buttons("btn_find").Enabled = True
        MainForm.toolBar1.Buttons("btn_save").Visible = True
        MainForm.toolBar1.Buttons("btnclose").Visible = True
        MainForm.TxButtonBar1.Enabled = True
        MainForm.toolBar1.Enabled = True

    End Sub

    ''' <summary>
    ''' Leaves the action point, guidance and header and footer buttons as they are; only
    ''' CheckFormSave's No branch hides them.
    ''' </summary>
    Public Sub DisableToolbarButtons()
        MainForm.toolBar1.Buttons("btn_preview").Enabled = False
        MainForm.toolBar1.Buttons("btn_print").Enabled = False
        MainForm.toolBar1.Buttons("btn_cut").Enabled = False
        MainForm.toolBar1.Buttons("btn_copy").Enabled = False
        MainForm.toolBar1.Buttons("btn_paste").Enabled = False
        MainForm.toolBar1.Buttons("btn_undo").Enabled = False
        MainForm.toolBar1.Buttons("btn_redo").Enabled = False
        MainForm.toolBar1.Buttons("btn_find").Enabled = False
        MainForm.toolBar1.Buttons("btn_save").Visible = False
        MainForm.toolBar1.Buttons("btnclose").Visible = False
        MainForm.TxButtonBar1.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows the action point, guidance and three header and footer buttons on top of the common
    ''' set.
    ''' </summary>
    Public Sub EnableAccessPointToolbarButtons(ByVal FormName As String)
        EnableToolbarButtons()
        MainForm.toolBar1.Buttons("btn_ActionPoint").Visible = True
        MainForm.toolBar1.Buttons("btn_Guidance").Visible = True
        MainForm.toolBar1.Buttons("btn_hf_default").Visible = True
        MainForm.toolBar1.Buttons("btn_hf_firstpage").Visible = True
        MainForm.toolBar1.Buttons("btn_hf_switch").Visible = True
    End Sub
#End Region

#Region "Toolbar Option Used in untitled File"
    ''' <summary>
    ''' Indexes 0 and 1 need no open document. Every other index casts the active MDI child to
    ''' frmMDIChild26Q, so with no child, or a child of another type, the call fails and the
    ''' exception is not caught here.
    ''' </summary>
    Public Sub ToolbarClickEventHandler(ByVal Index As Integer)
        Select Case Index
            Case 0
                MainForm.FileNew()
            Case 1
                MainForm.FileOpen(False)
            Case Else
                Dim ChildForm As frmMDIChild26Q = CType(MainForm.ActiveMdiChild, frmMDIChild26Q)
                ' Indexes 15, 16 and any other unlisted value do nothing in this handler.
                Select Case Index
                    Case 2
                        ChildForm.FileSave()
                    Case 3
                        ChildForm.PrintPreview()
                    Case 4
                        ChildForm.Print()
                    Case 5
                        ChildForm.Cut()
                    Case 6
                        ChildForm.Copy()
                    Case 7
                        ChildForm.Paste()
                    Case 8
                        ChildForm.Undo()
                    Case 9
                        ChildForm.Redo()
                    Case 10
                        ChildForm.Find()
                    Case 11
                        ChildForm.HeaderAttributes()
                    Case 12
                        ChildForm.SwitchBetweenHeaderAndFooter()
                    Case 13
                        ChildForm.GoToFirstPage()
                    Case 14
                        ChildForm.GoToDefault()
                    Case 17
                        ChildForm.Close()
                End Select
        End Select
    End Sub
#End Region


#Region "Toolbar Option Used in File Opened from any Access Points"
    ''' <summary>
    ''' Uses the same mapping as ToolbarClickEventHandler, except that FileOpen gets True and
    ''' indexes 15 and 16 are handled.
    ''' </summary>
    Public Sub AccessPointToolbarClickEventHandler(ByVal Index As Integer, ByVal FormName As String)

        Select Case Index

            'New
            Case 0
                MainForm.FileNew()
            Case 1
                ' Open File
                MainForm.FileOpen(True)
            Case Else
                ' Errors from the cast or from the child's action are shown in a message box
                ' instead of reaching the toolbar event.
                Try
                    Dim ChildForm As frmMDIChild26Q = CType(MainForm.ActiveMdiChild, frmMDIChild26Q)
                    Select Case Index
                        Case 2
                            'Save
                            ChildForm.FileSave()
                        Case 3
                            ' Print Preview
                            ChildForm.PrintPreview()
                        Case 4
                            'Print
                            ChildForm.Print()
                        Case 5
                            'Cut
                            ChildForm.Cut()
                        Case 6
                            'Ctrl + C
                            ChildForm.Copy()
                        Case 7
                            'Paste
                            ChildForm.Paste()
                        Case 8
                            'Undo
                            ChildForm.Undo()
                        Case 9
                            'Redo
                            ChildForm.Redo()
                        Case 10
                            'Find
                            ChildForm.Find()
                        Case 11
                            'HeaderAttribute
                            ChildForm.HeaderAttributes()
                        Case 12
                            'Switch Between Header and Footer
                            ChildForm.SwitchBetweenHeaderAndFooter()
                        Case 13
                            'Header and Footer - First page
                            ChildForm.GoToFirstPage()
                        Case 14
                            'Header and Footer - Default
                            ChildForm.GoToDefault()
                        Case 15
                            'ActionPoint
                            frmActionPoint.sURLActionPoint = ActionPoint
                            frmActionPoint.Show()
                        Case 16
                            'Guidance Note
                            frmGuidenotes.sURLFootNote = GuidanceNote
                            frmGuidenotes.Show()
                        Case 17
                            'Close
                            ChildForm.Close()
                    End Select
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
        End Select
    End Sub
#End Region

#Region "Functions"
    ''' <summary>
    ''' Addresses buttons by positions 15 to 18 rather than by key, so reordering toolbar buttons
    ''' changes which ones switch, and fewer than 19 buttons raises an exception.
    ''' </summary>
    Public Sub HeaderFooterButtonEnable(ByVal Enable As Boolean)
        MainFormToolbar.Buttons(15).Enabled = Enable
        MainFormToolbar.Buttons(16).Enabled = Enable
        MainFormToolbar.Buttons(17).Enabled = Enable
        MainFormToolbar.Buttons(18).Enabled = Enable
    End Sub
#End Region

End Class
