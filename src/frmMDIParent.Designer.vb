<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMDIParent
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.toolBar1 = New System.Windows.Forms.ToolBar()
        Me.btn_new = New System.Windows.Forms.ToolBarButton()
        Me.btn_open = New System.Windows.Forms.ToolBarButton()
        Me.btn_save = New System.Windows.Forms.ToolBarButton()
        Me.Separator1 = New System.Windows.Forms.ToolBarButton()
        Me.btn_preview = New System.Windows.Forms.ToolBarButton()
        Me.btn_print = New System.Windows.Forms.ToolBarButton()
        Me.Separator2 = New System.Windows.Forms.ToolBarButton()
        Me.btn_cut = New System.Windows.Forms.ToolBarButton()
        Me.btn_copy = New System.Windows.Forms.ToolBarButton()
        Me.btn_paste = New System.Windows.Forms.ToolBarButton()
        Me.Separator3 = New System.Windows.Forms.ToolBarButton()
        Me.btn_undo = New System.Windows.Forms.ToolBarButton()
        Me.btn_redo = New System.Windows.Forms.ToolBarButton()
        Me.Separator4 = New System.Windows.Forms.ToolBarButton()
        Me.btn_find = New System.Windows.Forms.ToolBarButton()
        Me.btn_hf = New System.Windows.Forms.ToolBarButton()
        Me.btn_hf_switch = New System.Windows.Forms.ToolBarButton()
        Me.btn_hf_firstpage = New System.Windows.Forms.ToolBarButton()
        Me.btn_hf_default = New System.Windows.Forms.ToolBarButton()
        Me.btn_ActionPoint = New System.Windows.Forms.ToolBarButton()
        Me.btn_Guidance = New System.Windows.Forms.ToolBarButton()
        Me.btnclose = New System.Windows.Forms.ToolBarButton()
        Me.TxButtonBar1 = New TXTextControl.ButtonBar()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem()
        Me.mnuPageSetup = New System.Windows.Forms.MenuItem()
        Me.mnuCAInformation = New System.Windows.Forms.MenuItem()
        Me.SuspendLayout()
        '
        'toolBar1
        '
        Me.toolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.toolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btn_new, Me.btn_open, Me.btn_save, Me.Separator1, Me.btn_preview, Me.btn_print, Me.Separator2, Me.btn_cut, Me.btn_copy, Me.btn_paste, Me.Separator3, Me.btn_undo, Me.btn_redo, Me.Separator4, Me.btn_find, Me.btn_hf, Me.btn_hf_switch, Me.btn_hf_firstpage, Me.btn_hf_default, Me.btn_ActionPoint, Me.btn_Guidance, Me.btnclose})
        Me.toolBar1.ButtonSize = New System.Drawing.Size(60, 22)
        Me.toolBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.toolBar1.Name = "toolBar1"
        Me.toolBar1.ShowToolTips = True
        Me.toolBar1.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'btn_new
        '
        Me.btn_new.Name = "btn_new"
        Me.btn_new.Text = "New"
        '
        'btn_open
        '
        Me.btn_open.Name = "btn_open"
        Me.btn_open.Text = "Open"
        '
        'btn_save
        '
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Text = "Save"
        '
        'Separator1
        '
        Me.Separator1.Name = "Separator1"
        Me.Separator1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btn_preview
        '
        Me.btn_preview.Name = "btn_preview"
        Me.btn_preview.Text = "Preview"
        '
        'btn_print
        '
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Text = "Print"
        '
        'Separator2
        '
        Me.Separator2.Name = "Separator2"
        Me.Separator2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btn_cut
        '
        Me.btn_cut.Name = "btn_cut"
        Me.btn_cut.Text = "Cut"
        '
        'btn_copy
        '
        Me.btn_copy.Name = "btn_copy"
        Me.btn_copy.Text = "Copy"
        '
        'btn_paste
        '
        Me.btn_paste.Name = "btn_paste"
        Me.btn_paste.Text = "Paste"
        '
        'Separator3
        '
        Me.Separator3.Name = "Separator3"
        Me.Separator3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btn_undo
        '
        Me.btn_undo.Name = "btn_undo"
        Me.btn_undo.Text = "Undo"
        '
        'btn_redo
        '
        Me.btn_redo.Name = "btn_redo"
        Me.btn_redo.Text = "Redo"
        '
        'Separator4
        '
        Me.Separator4.Name = "Separator4"
        Me.Separator4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btn_find
        '
        Me.btn_find.Name = "btn_find"
        Me.btn_find.Text = "Find"
        '
        'btn_hf
        '
        Me.btn_hf.Name = "btn_hf"
        Me.btn_hf.Text = "Header/Footer"
        '
        'btn_hf_switch
        '
        Me.btn_hf_switch.Name = "btn_hf_switch"
        Me.btn_hf_switch.Text = "Switch"
        '
        'btn_hf_firstpage
        '
        Me.btn_hf_firstpage.Name = "btn_hf_firstpage"
        Me.btn_hf_firstpage.Text = "First Page"
        '
        'btn_hf_default
        '
        Me.btn_hf_default.Name = "btn_hf_default"
        Me.btn_hf_default.Text = "Default"
        '
        'btn_ActionPoint
        '
        Me.btn_ActionPoint.Name = "btn_ActionPoint"
        Me.btn_ActionPoint.Text = "Action Points"
        Me.btn_ActionPoint.Visible = False
        '
        'btn_Guidance
        '
        Me.btn_Guidance.Name = "btn_Guidance"
        Me.btn_Guidance.Text = "Guidance Notes"
        Me.btn_Guidance.Visible = False
        '
        'btnclose
        '
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Text = "Close"
        '
        'TxButtonBar1
        '
        Me.TxButtonBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxButtonBar1.Name = "TxButtonBar1"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPageSetup, Me.mnuCAInformation})
        Me.mnuFile.Text = "&File"
        '
        'mnuPageSetup
        '
        Me.mnuPageSetup.Index = 0
        Me.mnuPageSetup.Text = "Page Setup..."
        '
        'mnuCAInformation
        '
        Me.mnuCAInformation.Index = 1
        Me.mnuCAInformation.Text = "CA Information..."
        '
        'frmMDIParent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Controls.Add(Me.TxButtonBar1)
        Me.Controls.Add(Me.toolBar1)
        Me.IsMdiContainer = True
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMDIParent"
        Me.Text = "Income Tax Department Forms"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents btn_new As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_open As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_save As System.Windows.Forms.ToolBarButton
    Friend WithEvents Separator1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_preview As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_print As System.Windows.Forms.ToolBarButton
    Friend WithEvents Separator2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_cut As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_copy As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_paste As System.Windows.Forms.ToolBarButton
    Friend WithEvents Separator3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_undo As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_redo As System.Windows.Forms.ToolBarButton
    Friend WithEvents Separator4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_find As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_hf As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_hf_switch As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_hf_firstpage As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_hf_default As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_ActionPoint As System.Windows.Forms.ToolBarButton
    Friend WithEvents btn_Guidance As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnclose As System.Windows.Forms.ToolBarButton
    Friend WithEvents TxButtonBar1 As TXTextControl.ButtonBar
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPageSetup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCAInformation As System.Windows.Forms.MenuItem
End Class
