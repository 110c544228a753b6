<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AlnefenRomToolsGUI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AlnefenRomToolsGUI))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OpenDialog = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.copy1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SendLogB = New System.Windows.Forms.Button()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.RebuildC = New System.Windows.Forms.Panel()
        Me.logoutputciae = New System.Windows.Forms.CheckBox()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.CiaR = New System.Windows.Forms.ListBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.toptabs = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.copy2 = New System.Windows.Forms.Button()
        Me.SendLogB2 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AboutButton = New System.Windows.Forms.Button()
        Me.TabPage6.SuspendLayout
        Me.TabPage5.SuspendLayout
        Me.RebuildC.SuspendLayout
        Me.toptabs.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.SuspendLayout
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "DebugPaste"
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'SaveDialog
        '
        Me.SaveDialog.Filter = "All files|*.*"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.copy1)
        Me.TabPage6.Controls.Add(Me.Label2)
        Me.TabPage6.Controls.Add(Me.SendLogB)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(423, 344)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "3DS Debug sending"
        Me.TabPage6.UseVisualStyleBackColor = true
        '
        'copy1
        '
        Me.copy1.Location = New System.Drawing.Point(128, 258)
        Me.copy1.Name = "copy1"
        Me.copy1.Size = New System.Drawing.Size(75, 23)
        Me.copy1.TabIndex = 13
        Me.copy1.Text = "Copy"
        Me.copy1.UseVisualStyleBackColor = true
        Me.copy1.Visible = false
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.Location = New System.Drawing.Point(-1, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(426, 240)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'SendLogB
        '
        Me.SendLogB.Location = New System.Drawing.Point(4, 313)
        Me.SendLogB.Name = "SendLogB"
        Me.SendLogB.Size = New System.Drawing.Size(414, 23)
        Me.SendLogB.TabIndex = 11
        Me.SendLogB.Text = "Send log to Alnefen"
        Me.SendLogB.UseVisualStyleBackColor = true
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.RebuildC)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(423, 344)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Cia rebuild testing"
        Me.TabPage5.UseVisualStyleBackColor = true
        '
        'RebuildC
        '
        Me.RebuildC.Controls.Add(Me.logoutputciae)
        Me.RebuildC.Controls.Add(Me.Button16)
        Me.RebuildC.Controls.Add(Me.Button15)
        Me.RebuildC.Controls.Add(Me.Button14)
        Me.RebuildC.Controls.Add(Me.Label17)
        Me.RebuildC.Controls.Add(Me.TextBox8)
        Me.RebuildC.Controls.Add(Me.Label16)
        Me.RebuildC.Controls.Add(Me.Button13)
        Me.RebuildC.Controls.Add(Me.CiaR)
        Me.RebuildC.Controls.Add(Me.Button12)
        Me.RebuildC.Controls.Add(Me.Label15)
        Me.RebuildC.Controls.Add(Me.TextBox7)
        Me.RebuildC.Controls.Add(Me.Label14)
        Me.RebuildC.Controls.Add(Me.Button11)
        Me.RebuildC.Controls.Add(Me.Button10)
        Me.RebuildC.Location = New System.Drawing.Point(2, 3)
        Me.RebuildC.Name = "RebuildC"
        Me.RebuildC.Size = New System.Drawing.Size(416, 461)
        Me.RebuildC.TabIndex = 5
        '
        'logoutputciae
        '
        Me.logoutputciae.AutoSize = true
        Me.logoutputciae.Checked = true
        Me.logoutputciae.CheckState = System.Windows.Forms.CheckState.Checked
        Me.logoutputciae.Enabled = false
        Me.logoutputciae.Location = New System.Drawing.Point(5, 290)
        Me.logoutputciae.Name = "logoutputciae"
        Me.logoutputciae.Size = New System.Drawing.Size(103, 17)
        Me.logoutputciae.TabIndex = 27
        Me.logoutputciae.Text = "Show log output"
        Me.logoutputciae.UseVisualStyleBackColor = true
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(53, 54)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(19, 20)
        Me.Button16.TabIndex = 12
        Me.Button16.Text = "?"
        Me.Button16.UseVisualStyleBackColor = true
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(335, 174)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(75, 23)
        Me.Button15.TabIndex = 16
        Me.Button15.Text = "Move down"
        Me.Button15.UseVisualStyleBackColor = true
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(335, 122)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(75, 23)
        Me.Button14.TabIndex = 15
        Me.Button14.Text = "Move up"
        Me.Button14.UseVisualStyleBackColor = true
        '
        'Label17
        '
        Me.Label17.AutoSize = true
        Me.Label17.Location = New System.Drawing.Point(4, 30)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 13)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "Output cia name:"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(98, 27)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(311, 20)
        Me.TextBox8.TabIndex = 10
        Me.TextBox8.Text = "example.cia"
        '
        'Label16
        '
        Me.Label16.AutoSize = true
        Me.Label16.Location = New System.Drawing.Point(4, 264)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(255, 13)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "Cia will be built in the folder that contains your CXIs..."
        '
        'Button13
        '
        Me.Button13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Button13.Location = New System.Drawing.Point(4, 313)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(409, 23)
        Me.Button13.TabIndex = 27
        Me.Button13.Text = "Rebuild!"
        Me.Button13.UseVisualStyleBackColor = true
        '
        'CiaR
        '
        Me.CiaR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CiaR.FormattingEnabled = true
        Me.CiaR.ItemHeight = 16
        Me.CiaR.Location = New System.Drawing.Point(5, 79)
        Me.CiaR.Name = "CiaR"
        Me.CiaR.Size = New System.Drawing.Size(324, 164)
        Me.CiaR.TabIndex = 13
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(336, -1)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(75, 23)
        Me.Button12.TabIndex = 8
        Me.Button12.Text = "Browse..."
        Me.Button12.UseVisualStyleBackColor = true
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.Location = New System.Drawing.Point(2, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(151, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Folder that contains your CXIs:"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(153, 1)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(177, 20)
        Me.TextBox7.TabIndex = 7
        '
        'Label14
        '
        Me.Label14.AutoSize = true
        Me.Label14.Location = New System.Drawing.Point(4, 58)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 13)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "Content:"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(336, 220)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(75, 23)
        Me.Button11.TabIndex = 17
        Me.Button11.Text = "Remove"
        Me.Button11.UseVisualStyleBackColor = true
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(336, 78)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(75, 23)
        Me.Button10.TabIndex = 14
        Me.Button10.Text = "Add"
        Me.Button10.UseVisualStyleBackColor = true
        '
        'toptabs
        '
        Me.toptabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.toptabs.Controls.Add(Me.TabPage6)
        Me.toptabs.Controls.Add(Me.TabPage1)
        Me.toptabs.Controls.Add(Me.TabPage5)
        Me.toptabs.Location = New System.Drawing.Point(0, 33)
        Me.toptabs.Name = "toptabs"
        Me.toptabs.SelectedIndex = 0
        Me.toptabs.Size = New System.Drawing.Size(431, 370)
        Me.toptabs.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.copy2)
        Me.TabPage1.Controls.Add(Me.SendLogB2)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(423, 344)
        Me.TabPage1.TabIndex = 6
        Me.TabPage1.Text = "Switch Debug sending"
        Me.TabPage1.UseVisualStyleBackColor = true
        '
        'copy2
        '
        Me.copy2.Location = New System.Drawing.Point(124, 274)
        Me.copy2.Name = "copy2"
        Me.copy2.Size = New System.Drawing.Size(75, 23)
        Me.copy2.TabIndex = 15
        Me.copy2.Text = "Copy"
        Me.copy2.UseVisualStyleBackColor = true
        Me.copy2.Visible = false
        '
        'SendLogB2
        '
        Me.SendLogB2.Location = New System.Drawing.Point(4, 313)
        Me.SendLogB2.Name = "SendLogB2"
        Me.SendLogB2.Size = New System.Drawing.Size(414, 23)
        Me.SendLogB2.TabIndex = 14
        Me.SendLogB2.Text = "Send log to Alnefen"
        Me.SendLogB2.UseVisualStyleBackColor = true
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.Location = New System.Drawing.Point(-1, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(418, 256)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'AboutButton
        '
        Me.AboutButton.Location = New System.Drawing.Point(346, 3)
        Me.AboutButton.Name = "AboutButton"
        Me.AboutButton.Size = New System.Drawing.Size(75, 23)
        Me.AboutButton.TabIndex = 3
        Me.AboutButton.Text = "About"
        Me.AboutButton.UseVisualStyleBackColor = true
        '
        'AlnefenRomToolsGUI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(427, 400)
        Me.Controls.Add(Me.AboutButton)
        Me.Controls.Add(Me.toptabs)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = false
        Me.Name = "AlnefenRomToolsGUI"
        Me.ShowIcon = false
        Me.Text = "DebugPaste"
        Me.TabPage6.ResumeLayout(false)
        Me.TabPage6.PerformLayout
        Me.TabPage5.ResumeLayout(false)
        Me.RebuildC.ResumeLayout(false)
        Me.RebuildC.PerformLayout
        Me.toptabs.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.TabPage1.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OpenDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents SendLogB As System.Windows.Forms.Button
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents RebuildC As System.Windows.Forms.Panel
    Friend WithEvents logoutputciae As System.Windows.Forms.CheckBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents CiaR As System.Windows.Forms.ListBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents toptabs As System.Windows.Forms.TabControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents copy1 As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents copy2 As System.Windows.Forms.Button
    Friend WithEvents SendLogB2 As System.Windows.Forms.Button
    Friend WithEvents AboutButton As System.Windows.Forms.Button

End Class
