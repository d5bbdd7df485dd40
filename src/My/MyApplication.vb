Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ' Stores the command-line arguments in ToolbarHandler before the main form is created,
            ' so they are available to it.
            ToolbarHandler.LstFormInfo = Me.CommandLineArgs.ToArray()
            Me.MainForm = Global.TX_Text_Control_Words.frmMDIParent
        End Sub
    End Class
End Namespace
