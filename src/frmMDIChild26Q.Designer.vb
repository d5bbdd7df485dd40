<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMDIChild26Q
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
        Me.tx = New TXTextControl.TextControl()
        Me.SuspendLayout()
        '
        'tx
        '
        Me.tx.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tx.Location = New System.Drawing.Point(0, 0)
        Me.tx.Name = "tx"
        Me.tx.Size = New System.Drawing.Size(600, 400)
        Me.tx.TabIndex = 0
        '
        'frmMDIChild26Q
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Controls.Add(Me.tx)
        Me.Name = "frmMDIChild26Q"
        Me.Text = "Untitled"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tx As TXTextControl.TextControl
End Class
