<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActionPoint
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActionPoint))
        Me.WB_Action = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'WB_Action
        '
        Me.WB_Action.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WB_Action.Location = New System.Drawing.Point(0, 0)
        Me.WB_Action.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WB_Action.Name = "WB_Action"
        Me.WB_Action.Size = New System.Drawing.Size(294, 417)
        Me.WB_Action.TabIndex = 0
        '
        'frmActionPoint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(294, 417)
        Me.Controls.Add(Me.WB_Action)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmActionPoint"
        Me.ShowInTaskbar = False
        Me.Text = "Action Points"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WB_Action As System.Windows.Forms.WebBrowser
End Class
