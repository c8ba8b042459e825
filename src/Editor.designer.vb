<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Editor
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
        Me.txtPacket = New System.Windows.Forms.RichTextBox
        Me.txtQuestion = New System.Windows.Forms.RichTextBox
        Me.txtAnswer = New System.Windows.Forms.RichTextBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdNoSave = New System.Windows.Forms.Button
        Me.txtParse = New System.Windows.Forms.Button
        Me.txtAnswerFormat = New System.Windows.Forms.TextBox
        Me.txtNumberFormat = New System.Windows.Forms.TextBox
        Me.lstCategories = New System.Windows.Forms.ListBox
        Me.txtOutput = New System.Windows.Forms.RichTextBox
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdCopy = New System.Windows.Forms.Button
        Me.txtPrompt = New System.Windows.Forms.RichTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmdClearPacket = New System.Windows.Forms.Button
        Me.opTossup = New System.Windows.Forms.RadioButton
        Me.opBonus = New System.Windows.Forms.RadioButton
        Me.framBonus = New System.Windows.Forms.GroupBox
        Me.op1515 = New System.Windows.Forms.RadioButton
        Me.op551010 = New System.Windows.Forms.RadioButton
        Me.op5102030 = New System.Windows.Forms.RadioButton
        Me.op51015 = New System.Windows.Forms.RadioButton
        Me.op101010 = New System.Windows.Forms.RadioButton
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearOutputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckForUpgradesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HowToMakeCustomCategoriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdCatReload = New System.Windows.Forms.Button
        Me.chkAutoMatch = New System.Windows.Forms.CheckBox
        Me.cmdCustomCatHelp = New System.Windows.Forms.Button
        Me.lblSmartQuotes = New System.Windows.Forms.Label
        Me.lblRegQuotes = New System.Windows.Forms.Label
        Me.framBonus.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPacket
        '
        Me.txtPacket.Location = New System.Drawing.Point(11, 51)
        Me.txtPacket.Name = "txtPacket"
        Me.txtPacket.Size = New System.Drawing.Size(208, 301)
        Me.txtPacket.TabIndex = 0
        Me.txtPacket.Text = ""
        '
        'txtQuestion
        '
        Me.txtQuestion.Location = New System.Drawing.Point(612, 54)
        Me.txtQuestion.Name = "txtQuestion"
        Me.txtQuestion.Size = New System.Drawing.Size(438, 209)
        Me.txtQuestion.TabIndex = 6
        Me.txtQuestion.Text = ""
        '
        'txtAnswer
        '
        Me.txtAnswer.Location = New System.Drawing.Point(476, 282)
        Me.txtAnswer.Name = "txtAnswer"
        Me.txtAnswer.Size = New System.Drawing.Size(574, 42)
        Me.txtAnswer.TabIndex = 7
        Me.txtAnswer.Text = ""
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(476, 184)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(60, 79)
        Me.cmdSave.TabIndex = 9
        Me.cmdSave.Text = "&Save Question and Go To Next Question"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdNoSave
        '
        Me.cmdNoSave.Location = New System.Drawing.Point(542, 184)
        Me.cmdNoSave.Name = "cmdNoSave"
        Me.cmdNoSave.Size = New System.Drawing.Size(64, 79)
        Me.cmdNoSave.TabIndex = 10
        Me.cmdNoSave.Text = "Go To &Next Question Without Saving"
        Me.cmdNoSave.UseVisualStyleBackColor = True
        '
        'txtParse
        '
        Me.txtParse.Location = New System.Drawing.Point(11, 382)
        Me.txtParse.Name = "txtParse"
        Me.txtParse.Size = New System.Drawing.Size(93, 82)
        Me.txtParse.TabIndex = 1
        Me.txtParse.Text = "&Parse Packet (Start Stepping Through Questions)"
        Me.txtParse.UseVisualStyleBackColor = True
        '
        'txtAnswerFormat
        '
        Me.txtAnswerFormat.Location = New System.Drawing.Point(235, 51)
        Me.txtAnswerFormat.Name = "txtAnswerFormat"
        Me.txtAnswerFormat.Size = New System.Drawing.Size(203, 20)
        Me.txtAnswerFormat.TabIndex = 3
        Me.txtAnswerFormat.Text = "ANSWER:"
        '
        'txtNumberFormat
        '
        Me.txtNumberFormat.Location = New System.Drawing.Point(235, 97)
        Me.txtNumberFormat.Name = "txtNumberFormat"
        Me.txtNumberFormat.Size = New System.Drawing.Size(203, 20)
        Me.txtNumberFormat.TabIndex = 4
        Me.txtNumberFormat.Text = "."
        '
        'lstCategories
        '
        Me.lstCategories.FormattingEnabled = True
        Me.lstCategories.Location = New System.Drawing.Point(235, 136)
        Me.lstCategories.Name = "lstCategories"
        Me.lstCategories.ScrollAlwaysVisible = True
        Me.lstCategories.Size = New System.Drawing.Size(201, 329)
        Me.lstCategories.TabIndex = 5
        '
        'txtOutput
        '
        Me.txtOutput.Location = New System.Drawing.Point(640, 390)
        Me.txtOutput.Name = "txtOutput"
        Me.txtOutput.Size = New System.Drawing.Size(274, 78)
        Me.txtOutput.TabIndex = 13
        Me.txtOutput.Text = ""
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(993, 405)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(64, 63)
        Me.cmdClear.TabIndex = 15
        Me.cmdClear.Text = "Clear Formatted &Output"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'cmdCopy
        '
        Me.cmdCopy.Location = New System.Drawing.Point(920, 405)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.Size = New System.Drawing.Size(67, 63)
        Me.cmdCopy.TabIndex = 14
        Me.cmdCopy.Text = "&Copy Formatted Output"
        Me.cmdCopy.UseVisualStyleBackColor = True
        '
        'txtPrompt
        '
        Me.txtPrompt.Location = New System.Drawing.Point(476, 343)
        Me.txtPrompt.Multiline = False
        Me.txtPrompt.Name = "txtPrompt"
        Me.txtPrompt.Size = New System.Drawing.Size(574, 22)
        Me.txtPrompt.TabIndex = 8
        Me.txtPrompt.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(473, 327)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(441, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Current question prompt (non-underlined parts should be in parentheses -- remove " & _
            "extra text):"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(473, 266)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(443, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Current question answer (non-underlined parts should be in parentheses -- remove " & _
            "extra text):"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(162, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Raw packet tossups or bonuses:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(234, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(189, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Packet answer format (case sensitive):"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(234, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(339, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Character after question number (a period for '1.', a parenthesis for '1)' )"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(234, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(131, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Current question category:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(609, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(126, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Current question content:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(637, 374)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(414, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Formatted output (copy to text file with other packets in set when finished with p" & _
            "acket):"
        '
        'cmdClearPacket
        '
        Me.cmdClearPacket.Location = New System.Drawing.Point(132, 382)
        Me.cmdClearPacket.Name = "cmdClearPacket"
        Me.cmdClearPacket.Size = New System.Drawing.Size(87, 82)
        Me.cmdClearPacket.TabIndex = 2
        Me.cmdClearPacket.Text = "Clear &Raw Packet Text"
        Me.cmdClearPacket.UseVisualStyleBackColor = True
        '
        'opTossup
        '
        Me.opTossup.AutoSize = True
        Me.opTossup.Checked = True
        Me.opTossup.Location = New System.Drawing.Point(13, 358)
        Me.opTossup.Name = "opTossup"
        Me.opTossup.Size = New System.Drawing.Size(65, 17)
        Me.opTossup.TabIndex = 23
        Me.opTossup.TabStop = True
        Me.opTossup.Text = "Tossups"
        Me.opTossup.UseVisualStyleBackColor = True
        '
        'opBonus
        '
        Me.opBonus.AutoSize = True
        Me.opBonus.Location = New System.Drawing.Point(84, 358)
        Me.opBonus.Name = "opBonus"
        Me.opBonus.Size = New System.Drawing.Size(66, 17)
        Me.opBonus.TabIndex = 24
        Me.opBonus.Text = "Bonuses"
        Me.opBonus.UseVisualStyleBackColor = True
        '
        'framBonus
        '
        Me.framBonus.Controls.Add(Me.op1515)
        Me.framBonus.Controls.Add(Me.op551010)
        Me.framBonus.Controls.Add(Me.op5102030)
        Me.framBonus.Controls.Add(Me.op51015)
        Me.framBonus.Controls.Add(Me.op101010)
        Me.framBonus.Location = New System.Drawing.Point(444, 97)
        Me.framBonus.Name = "framBonus"
        Me.framBonus.Size = New System.Drawing.Size(162, 81)
        Me.framBonus.TabIndex = 26
        Me.framBonus.TabStop = False
        Me.framBonus.Text = "Bonus Format:"
        Me.framBonus.Visible = False
        '
        'op1515
        '
        Me.op1515.AutoSize = True
        Me.op1515.Location = New System.Drawing.Point(85, 35)
        Me.op1515.Name = "op1515"
        Me.op1515.Size = New System.Drawing.Size(52, 17)
        Me.op1515.TabIndex = 35
        Me.op1515.Text = "15-15"
        Me.op1515.UseVisualStyleBackColor = True
        '
        'op551010
        '
        Me.op551010.AutoSize = True
        Me.op551010.Location = New System.Drawing.Point(85, 12)
        Me.op551010.Name = "op551010"
        Me.op551010.Size = New System.Drawing.Size(70, 17)
        Me.op551010.TabIndex = 34
        Me.op551010.Text = "5-5-10-10"
        Me.op551010.UseVisualStyleBackColor = True
        '
        'op5102030
        '
        Me.op5102030.AutoSize = True
        Me.op5102030.Location = New System.Drawing.Point(6, 58)
        Me.op5102030.Name = "op5102030"
        Me.op5102030.Size = New System.Drawing.Size(76, 17)
        Me.op5102030.TabIndex = 33
        Me.op5102030.Text = "5-10-20-30"
        Me.op5102030.UseVisualStyleBackColor = True
        '
        'op51015
        '
        Me.op51015.AutoSize = True
        Me.op51015.Location = New System.Drawing.Point(6, 35)
        Me.op51015.Name = "op51015"
        Me.op51015.Size = New System.Drawing.Size(61, 17)
        Me.op51015.TabIndex = 32
        Me.op51015.Text = "5-10-15"
        Me.op51015.UseVisualStyleBackColor = True
        '
        'op101010
        '
        Me.op101010.AutoSize = True
        Me.op101010.Checked = True
        Me.op101010.Location = New System.Drawing.Point(6, 12)
        Me.op101010.Name = "op101010"
        Me.op101010.Size = New System.Drawing.Size(67, 17)
        Me.op101010.TabIndex = 31
        Me.op101010.TabStop = True
        Me.op101010.Text = "10-10-10"
        Me.op101010.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1063, 24)
        Me.MenuStrip1.TabIndex = 27
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearToolStripMenuItem, Me.ClearOutputToolStripMenuItem, Me.ClearAllToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ClearToolStripMenuItem
        '
        Me.ClearToolStripMenuItem.Name = "ClearToolStripMenuItem"
        Me.ClearToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ClearToolStripMenuItem.Text = "Clear &Packet"
        '
        'ClearOutputToolStripMenuItem
        '
        Me.ClearOutputToolStripMenuItem.Name = "ClearOutputToolStripMenuItem"
        Me.ClearOutputToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ClearOutputToolStripMenuItem.Text = "Clear &Output"
        '
        'ClearAllToolStripMenuItem
        '
        Me.ClearAllToolStripMenuItem.Name = "ClearAllToolStripMenuItem"
        Me.ClearAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.ClearAllToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ClearAllToolStripMenuItem.Text = "Clear &All"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(152, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ExitToolStripMenuItem.Text = "&Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.CheckForUpgradesToolStripMenuItem, Me.HowToMakeCustomCategoriesToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'CheckForUpgradesToolStripMenuItem
        '
        Me.CheckForUpgradesToolStripMenuItem.Name = "CheckForUpgradesToolStripMenuItem"
        Me.CheckForUpgradesToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.CheckForUpgradesToolStripMenuItem.Text = "&Help and Latest Version"
        '
        'HowToMakeCustomCategoriesToolStripMenuItem
        '
        Me.HowToMakeCustomCategoriesToolStripMenuItem.Name = "HowToMakeCustomCategoriesToolStripMenuItem"
        Me.HowToMakeCustomCategoriesToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.HowToMakeCustomCategoriesToolStripMenuItem.Text = "How to Make Custom Categories"
        '
        'cmdCatReload
        '
        Me.cmdCatReload.Location = New System.Drawing.Point(442, 445)
        Me.cmdCatReload.Name = "cmdCatReload"
        Me.cmdCatReload.Size = New System.Drawing.Size(117, 19)
        Me.cmdCatReload.TabIndex = 29
        Me.cmdCatReload.Text = "Reload Cate&gories"
        Me.cmdCatReload.UseVisualStyleBackColor = True
        '
        'chkAutoMatch
        '
        Me.chkAutoMatch.AutoSize = True
        Me.chkAutoMatch.Checked = True
        Me.chkAutoMatch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoMatch.Location = New System.Drawing.Point(444, 422)
        Me.chkAutoMatch.Name = "chkAutoMatch"
        Me.chkAutoMatch.Size = New System.Drawing.Size(134, 17)
        Me.chkAutoMatch.TabIndex = 30
        Me.chkAutoMatch.Text = "Auto-Match Categories"
        Me.chkAutoMatch.UseVisualStyleBackColor = True
        '
        'cmdCustomCatHelp
        '
        Me.cmdCustomCatHelp.Location = New System.Drawing.Point(442, 382)
        Me.cmdCustomCatHelp.Name = "cmdCustomCatHelp"
        Me.cmdCustomCatHelp.Size = New System.Drawing.Size(117, 34)
        Me.cmdCustomCatHelp.TabIndex = 31
        Me.cmdCustomCatHelp.Text = "How To Make Custom Categories"
        Me.cmdCustomCatHelp.UseVisualStyleBackColor = True
        '
        'lblSmartQuotes
        '
        Me.lblSmartQuotes.AutoSize = True
        Me.lblSmartQuotes.Location = New System.Drawing.Point(468, 32)
        Me.lblSmartQuotes.Name = "lblSmartQuotes"
        Me.lblSmartQuotes.Size = New System.Drawing.Size(23, 13)
        Me.lblSmartQuotes.TabIndex = 32
        Me.lblSmartQuotes.Text = """""‘’"
        Me.lblSmartQuotes.Visible = False
        '
        'lblRegQuotes
        '
        Me.lblRegQuotes.AutoSize = True
        Me.lblRegQuotes.Location = New System.Drawing.Point(468, 45)
        Me.lblRegQuotes.Name = "lblRegQuotes"
        Me.lblRegQuotes.Size = New System.Drawing.Size(12, 13)
        Me.lblRegQuotes.TabIndex = 33
        Me.lblRegQuotes.Text = """"
        Me.lblRegQuotes.Visible = False
        '
        'Editor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1063, 473)
        Me.Controls.Add(Me.lblRegQuotes)
        Me.Controls.Add(Me.lblSmartQuotes)
        Me.Controls.Add(Me.cmdCustomCatHelp)
        Me.Controls.Add(Me.chkAutoMatch)
        Me.Controls.Add(Me.cmdCatReload)
        Me.Controls.Add(Me.framBonus)
        Me.Controls.Add(Me.opBonus)
        Me.Controls.Add(Me.opTossup)
        Me.Controls.Add(Me.cmdClearPacket)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPrompt)
        Me.Controls.Add(Me.cmdCopy)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.txtOutput)
        Me.Controls.Add(Me.lstCategories)
        Me.Controls.Add(Me.txtNumberFormat)
        Me.Controls.Add(Me.txtAnswerFormat)
        Me.Controls.Add(Me.txtParse)
        Me.Controls.Add(Me.cmdNoSave)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtAnswer)
        Me.Controls.Add(Me.txtQuestion)
        Me.Controls.Add(Me.txtPacket)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MaximizeBox = False
        Me.Name = "Editor"
        Me.Text = "Evtetia Trivia Bot Question Parser - Version 1.5 - 4/4/2010"
        Me.framBonus.ResumeLayout(False)
        Me.framBonus.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPacket As System.Windows.Forms.RichTextBox
    Friend WithEvents txtQuestion As System.Windows.Forms.RichTextBox
    Friend WithEvents txtAnswer As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdNoSave As System.Windows.Forms.Button
    Friend WithEvents txtParse As System.Windows.Forms.Button
    Friend WithEvents txtAnswerFormat As System.Windows.Forms.TextBox
    Friend WithEvents txtNumberFormat As System.Windows.Forms.TextBox
    Friend WithEvents lstCategories As System.Windows.Forms.ListBox
    Friend WithEvents txtOutput As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdCopy As System.Windows.Forms.Button
    Friend WithEvents txtPrompt As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdClearPacket As System.Windows.Forms.Button
    Friend WithEvents opTossup As System.Windows.Forms.RadioButton
    Friend WithEvents opBonus As System.Windows.Forms.RadioButton
    Friend WithEvents framBonus As System.Windows.Forms.GroupBox
    Friend WithEvents op1515 As System.Windows.Forms.RadioButton
    Friend WithEvents op551010 As System.Windows.Forms.RadioButton
    Friend WithEvents op5102030 As System.Windows.Forms.RadioButton
    Friend WithEvents op51015 As System.Windows.Forms.RadioButton
    Friend WithEvents op101010 As System.Windows.Forms.RadioButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearOutputToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpgradesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdCatReload As System.Windows.Forms.Button
    Friend WithEvents chkAutoMatch As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCustomCatHelp As System.Windows.Forms.Button
    Friend WithEvents HowToMakeCustomCategoriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblSmartQuotes As System.Windows.Forms.Label
    Friend WithEvents lblRegQuotes As System.Windows.Forms.Label

End Class
