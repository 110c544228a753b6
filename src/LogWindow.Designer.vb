<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LogWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LogText = New System.Windows.Forms.TextBox()
        Me.SuspendLayout
        '
        'LogText
        '
        Me.LogText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogText.Font = New System.Drawing.Font("Courier New", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LogText.Multiline = true
        Me.LogText.Name = "LogText"
        Me.LogText.ReadOnly = true
        Me.LogText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.LogText.TabIndex = 0
        Me.LogText.WordWrap = false
        '
        'LogWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Controls.Add(Me.LogText)
        Me.Name = "LogWindow"
        Me.ShowIcon = false
        Me.Text = "Log"
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents LogText As System.Windows.Forms.TextBox

End Class
