<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.AuthorLabel = New System.Windows.Forms.Label
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.CategoryLabel = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.AuthorTextBox = New System.Windows.Forms.TextBox
        Me.TitleTextBox = New System.Windows.Forms.TextBox
        Me.ConvertButton = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ETIRadioButton = New System.Windows.Forms.RadioButton
        Me.REB1100RadioButton = New System.Windows.Forms.RadioButton
        Me.EBW1150RadioButton = New System.Windows.Forms.RadioButton
        Me.REB1200RadioButton = New System.Windows.Forms.RadioButton
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.MessagesLabel = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Category_ComboBox = New System.Windows.Forms.ComboBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'AuthorLabel
        '
        Me.AuthorLabel.AutoSize = True
        Me.AuthorLabel.Location = New System.Drawing.Point(31, 43)
        Me.AuthorLabel.Name = "AuthorLabel"
        Me.AuthorLabel.Size = New System.Drawing.Size(41, 13)
        Me.AuthorLabel.TabIndex = 0
        Me.AuthorLabel.Text = "Author:"
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Location = New System.Drawing.Point(42, 69)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(30, 13)
        Me.TitleLabel.TabIndex = 1
        Me.TitleLabel.Text = "Title:"
        '
        'CategoryLabel
        '
        Me.CategoryLabel.AutoSize = True
        Me.CategoryLabel.Location = New System.Drawing.Point(20, 95)
        Me.CategoryLabel.Name = "CategoryLabel"
        Me.CategoryLabel.Size = New System.Drawing.Size(52, 13)
        Me.CategoryLabel.TabIndex = 2
        Me.CategoryLabel.Text = "Category:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = " .doc, .rtf|*.doc;*.rtf|htm, html|*.htm*|.pps, .ppt|*.pps;*.ppt|.opf|*.opf|All f" & _
            "iles|*.*"
        '
        'AuthorTextBox
        '
        Me.AuthorTextBox.Location = New System.Drawing.Point(78, 40)
        Me.AuthorTextBox.Name = "AuthorTextBox"
        Me.AuthorTextBox.Size = New System.Drawing.Size(234, 20)
        Me.AuthorTextBox.TabIndex = 5
        '
        'TitleTextBox
        '
        Me.TitleTextBox.Location = New System.Drawing.Point(78, 66)
        Me.TitleTextBox.Name = "TitleTextBox"
        Me.TitleTextBox.Size = New System.Drawing.Size(234, 20)
        Me.TitleTextBox.TabIndex = 6
        '
        'ConvertButton
        '
        Me.ConvertButton.Location = New System.Drawing.Point(222, 147)
        Me.ConvertButton.Name = "ConvertButton"
        Me.ConvertButton.Size = New System.Drawing.Size(90, 23)
        Me.ConvertButton.TabIndex = 12
        Me.ConvertButton.Text = "Convert"
        Me.ConvertButton.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ETIRadioButton)
        Me.GroupBox1.Controls.Add(Me.REB1100RadioButton)
        Me.GroupBox1.Controls.Add(Me.EBW1150RadioButton)
        Me.GroupBox1.Controls.Add(Me.REB1200RadioButton)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 118)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 74)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Build target"
        '
        'ETIRadioButton
        '
        Me.ETIRadioButton.AutoSize = True
        Me.ETIRadioButton.Location = New System.Drawing.Point(6, 19)
        Me.ETIRadioButton.Name = "ETIRadioButton"
        Me.ETIRadioButton.Size = New System.Drawing.Size(72, 17)
        Me.ETIRadioButton.TabIndex = 20
        Me.ETIRadioButton.TabStop = True
        Me.ETIRadioButton.Text = "ETI(epub)"
        Me.ETIRadioButton.UseVisualStyleBackColor = True
        '
        'REB1100RadioButton
        '
        Me.REB1100RadioButton.AutoSize = True
        Me.REB1100RadioButton.Location = New System.Drawing.Point(83, 42)
        Me.REB1100RadioButton.Name = "REB1100RadioButton"
        Me.REB1100RadioButton.Size = New System.Drawing.Size(71, 17)
        Me.REB1100RadioButton.TabIndex = 23
        Me.REB1100RadioButton.TabStop = True
        Me.REB1100RadioButton.Text = "REB1100"
        Me.REB1100RadioButton.UseVisualStyleBackColor = True
        '
        'EBW1150RadioButton
        '
        Me.EBW1150RadioButton.AutoSize = True
        Me.EBW1150RadioButton.Location = New System.Drawing.Point(83, 20)
        Me.EBW1150RadioButton.Name = "EBW1150RadioButton"
        Me.EBW1150RadioButton.Size = New System.Drawing.Size(74, 17)
        Me.EBW1150RadioButton.TabIndex = 22
        Me.EBW1150RadioButton.TabStop = True
        Me.EBW1150RadioButton.Text = "EBW1150"
        Me.EBW1150RadioButton.UseVisualStyleBackColor = True
        '
        'REB1200RadioButton
        '
        Me.REB1200RadioButton.AutoSize = True
        Me.REB1200RadioButton.Location = New System.Drawing.Point(6, 42)
        Me.REB1200RadioButton.Name = "REB1200RadioButton"
        Me.REB1200RadioButton.Size = New System.Drawing.Size(71, 17)
        Me.REB1200RadioButton.TabIndex = 21
        Me.REB1200RadioButton.TabStop = True
        Me.REB1200RadioButton.Text = "REB1200"
        Me.REB1200RadioButton.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(222, 202)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(115, 16)
        Me.ProgressBar1.TabIndex = 15
        '
        'MessagesLabel
        '
        Me.MessagesLabel.Location = New System.Drawing.Point(12, 203)
        Me.MessagesLabel.Name = "MessagesLabel"
        Me.MessagesLabel.Size = New System.Drawing.Size(324, 15)
        Me.MessagesLabel.TabIndex = 16
        '
        'Category_ComboBox
        '
        Me.Category_ComboBox.FormattingEnabled = True
        Me.Category_ComboBox.Location = New System.Drawing.Point(78, 91)
        Me.Category_ComboBox.Name = "Category_ComboBox"
        Me.Category_ComboBox.Size = New System.Drawing.Size(234, 21)
        Me.Category_ComboBox.TabIndex = 17
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(339, 24)
        Me.MenuStrip1.Stretch = False
        Me.MenuStrip1.TabIndex = 18
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(339, 220)
        Me.Controls.Add(Me.Category_ComboBox)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.ConvertButton)
        Me.Controls.Add(Me.TitleTextBox)
        Me.Controls.Add(Me.AuthorTextBox)
        Me.Controls.Add(Me.CategoryLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.AuthorLabel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MessagesLabel)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "any2IMP+"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AuthorLabel As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents CategoryLabel As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents AuthorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TitleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ConvertButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents MessagesLabel As System.Windows.Forms.Label
    Friend WithEvents ETIRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents REB1100RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents EBW1150RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents REB1200RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Category_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
