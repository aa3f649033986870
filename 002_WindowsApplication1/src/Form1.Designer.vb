<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.ButtonOpen = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ButtonReload = New System.Windows.Forms.Button()
        Me.TextBoxLine1 = New System.Windows.Forms.TextBox()
        Me.TextBoxLine2 = New System.Windows.Forms.TextBox()
        Me.TextBoxLine3 = New System.Windows.Forms.TextBox()
        Me.TextBoxLine4 = New System.Windows.Forms.TextBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.ButtonSaveAs = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LabelHelp = New System.Windows.Forms.Label()
        Me.TextBoxLine5 = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonOpen
        '
        Me.ButtonOpen.Location = New System.Drawing.Point(12, 12)
        Me.ButtonOpen.Name = "ButtonOpen"
        Me.ButtonOpen.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOpen.TabIndex = 0
        Me.ButtonOpen.Text = "Open"
        Me.ButtonOpen.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(174, 12)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(75, 23)
        Me.ButtonSave.TabIndex = 1
        Me.ButtonSave.Text = "Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(12, 41)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(401, 22)
        Me.TextBox1.TabIndex = 2
        '
        'ButtonReload
        '
        Me.ButtonReload.Enabled = False
        Me.ButtonReload.Location = New System.Drawing.Point(93, 12)
        Me.ButtonReload.Name = "ButtonReload"
        Me.ButtonReload.Size = New System.Drawing.Size(75, 23)
        Me.ButtonReload.TabIndex = 3
        Me.ButtonReload.Text = "Reload"
        Me.ButtonReload.UseVisualStyleBackColor = True
        '
        'TextBoxLine1
        '
        Me.TextBoxLine1.AccessibleDescription = ""
        Me.TextBoxLine1.AccessibleName = ""
        Me.TextBoxLine1.AutoCompleteCustomSource.AddRange(New String() {"Green", "Orange", "None", "Green", "Blue"})
        Me.TextBoxLine1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TextBoxLine1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.RecentlyUsedList
        Me.TextBoxLine1.Location = New System.Drawing.Point(12, 69)
        Me.TextBoxLine1.Name = "TextBoxLine1"
        Me.TextBoxLine1.Size = New System.Drawing.Size(100, 22)
        Me.TextBoxLine1.TabIndex = 4
        '
        'TextBoxLine2
        '
        Me.TextBoxLine2.Location = New System.Drawing.Point(12, 97)
        Me.TextBoxLine2.Name = "TextBoxLine2"
        Me.TextBoxLine2.Size = New System.Drawing.Size(100, 22)
        Me.TextBoxLine2.TabIndex = 5
        '
        'TextBoxLine3
        '
        Me.TextBoxLine3.Location = New System.Drawing.Point(12, 125)
        Me.TextBoxLine3.Name = "TextBoxLine3"
        Me.TextBoxLine3.Size = New System.Drawing.Size(100, 22)
        Me.TextBoxLine3.TabIndex = 6
        '
        'TextBoxLine4
        '
        Me.TextBoxLine4.Location = New System.Drawing.Point(12, 153)
        Me.TextBoxLine4.Name = "TextBoxLine4"
        Me.TextBoxLine4.Size = New System.Drawing.Size(100, 22)
        Me.TextBoxLine4.TabIndex = 7
        '
        'RichTextBox1
        '
        Me.RichTextBox1.AcceptsTab = True
        Me.RichTextBox1.AccessibleDescription = ""
        Me.RichTextBox1.AccessibleName = ""
        Me.RichTextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.RichTextBox1.Location = New System.Drawing.Point(118, 69)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(295, 247)
        Me.RichTextBox1.TabIndex = 8
        Me.RichTextBox1.Text = ""
        '
        'ButtonSaveAs
        '
        Me.ButtonSaveAs.Location = New System.Drawing.Point(255, 12)
        Me.ButtonSaveAs.Name = "ButtonSaveAs"
        Me.ButtonSaveAs.Size = New System.Drawing.Size(75, 23)
        Me.ButtonSaveAs.TabIndex = 9
        Me.ButtonSaveAs.Text = "Save as"
        Me.ButtonSaveAs.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(336, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Draw"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(12, 209)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'LabelHelp
        '
        Me.LabelHelp.AutoSize = True
        Me.LabelHelp.BackColor = System.Drawing.Color.Transparent
        Me.LabelHelp.Location = New System.Drawing.Point(38, 212)
        Me.LabelHelp.Name = "LabelHelp"
        Me.LabelHelp.Size = New System.Drawing.Size(17, 17)
        Me.LabelHelp.TabIndex = 12
        Me.LabelHelp.Text = "A"
        '
        'TextBoxLine5
        '
        Me.TextBoxLine5.Location = New System.Drawing.Point(12, 181)
        Me.TextBoxLine5.Name = "TextBoxLine5"
        Me.TextBoxLine5.Size = New System.Drawing.Size(100, 22)
        Me.TextBoxLine5.TabIndex = 13
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(425, 328)
        Me.Controls.Add(Me.TextBoxLine5)
        Me.Controls.Add(Me.LabelHelp)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ButtonSaveAs)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.TextBoxLine4)
        Me.Controls.Add(Me.TextBoxLine3)
        Me.Controls.Add(Me.TextBoxLine2)
        Me.Controls.Add(Me.TextBoxLine1)
        Me.Controls.Add(Me.ButtonReload)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonOpen)
        Me.Name = "Form1"
        Me.Text = "Read File"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonOpen As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonReload As System.Windows.Forms.Button
    Friend WithEvents TextBoxLine1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLine2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLine3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLine4 As System.Windows.Forms.TextBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents ButtonSaveAs As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelHelp As System.Windows.Forms.Label
    Friend WithEvents TextBoxLine5 As System.Windows.Forms.TextBox

End Class
