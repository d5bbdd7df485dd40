<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGuidenotes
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
        Me.WB_Guide = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'WB_Guide
        '
        Me.WB_Guide.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WB_Guide.Location = New System.Drawing.Point(0, 0)
        Me.WB_Guide.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WB_Guide.Name = "WB_Guide"
        Me.WB_Guide.Size = New System.Drawing.Size(294, 417)
        Me.WB_Guide.TabIndex = 0
        '
        'frmGuidenotes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(294, 417)
        Me.Controls.Add(Me.WB_Guide)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGuidenotes"
        Me.ShowInTaskbar = False
        Me.Text = "Guidance Notes"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WB_Guide As System.Windows.Forms.WebBrowser
End Class
