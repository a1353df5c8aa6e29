<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MENUToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OPENAFILEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SRFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OtherFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cls = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveASToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LockYourFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnlockYourFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EXITToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EDITToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HELPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ABOUTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuildToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SRFile = New System.Windows.Forms.OpenFileDialog()
        Me.fn = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.RichTextBox()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.Save = New System.Windows.Forms.SaveFileDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENUToolStripMenuItem, Me.EDITToolStripMenuItem, Me.HELPToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(457, 25)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MENUToolStripMenuItem
        '
        Me.MENUToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateToolStripMenuItem, Me.OPENAFILEToolStripMenuItem, Me.cls, Me.SaveToolStripMenuItem, Me.SaveASToolStripMenuItem, Me.LockYourFileToolStripMenuItem, Me.UnlockYourFileToolStripMenuItem, Me.EXITToolStripMenuItem1})
        Me.MENUToolStripMenuItem.Name = "MENUToolStripMenuItem"
        Me.MENUToolStripMenuItem.Size = New System.Drawing.Size(58, 21)
        Me.MENUToolStripMenuItem.Text = "MENU"
        '
        'CreateToolStripMenuItem
        '
        Me.CreateToolStripMenuItem.Name = "CreateToolStripMenuItem"
        Me.CreateToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.CreateToolStripMenuItem.Text = "Create"
        '
        'OPENAFILEToolStripMenuItem
        '
        Me.OPENAFILEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SRFileToolStripMenuItem, Me.OtherFileToolStripMenuItem})
        Me.OPENAFILEToolStripMenuItem.Name = "OPENAFILEToolStripMenuItem"
        Me.OPENAFILEToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.OPENAFILEToolStripMenuItem.Text = "OPEN A FILE"
        '
        'SRFileToolStripMenuItem
        '
        Me.SRFileToolStripMenuItem.Name = "SRFileToolStripMenuItem"
        Me.SRFileToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.SRFileToolStripMenuItem.Text = "SRFile/Batch File"
        '
        'OtherFileToolStripMenuItem
        '
        Me.OtherFileToolStripMenuItem.Name = "OtherFileToolStripMenuItem"
        Me.OtherFileToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.OtherFileToolStripMenuItem.Text = "Other File"
        '
        'cls
        '
        Me.cls.Enabled = False
        Me.cls.Name = "cls"
        Me.cls.Size = New System.Drawing.Size(170, 22)
        Me.cls.Text = "Close File"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Enabled = False
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveASToolStripMenuItem
        '
        Me.SaveASToolStripMenuItem.Enabled = False
        Me.SaveASToolStripMenuItem.Name = "SaveASToolStripMenuItem"
        Me.SaveASToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.SaveASToolStripMenuItem.Text = "Save AS"
        '
        'LockYourFileToolStripMenuItem
        '
        Me.LockYourFileToolStripMenuItem.Enabled = False
        Me.LockYourFileToolStripMenuItem.Name = "LockYourFileToolStripMenuItem"
        Me.LockYourFileToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.LockYourFileToolStripMenuItem.Text = "Lock Your File"
        '
        'UnlockYourFileToolStripMenuItem
        '
        Me.UnlockYourFileToolStripMenuItem.Enabled = False
        Me.UnlockYourFileToolStripMenuItem.Name = "UnlockYourFileToolStripMenuItem"
        Me.UnlockYourFileToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.UnlockYourFileToolStripMenuItem.Text = "Unlock Your File"
        '
        'EXITToolStripMenuItem1
        '
        Me.EXITToolStripMenuItem1.Name = "EXITToolStripMenuItem1"
        Me.EXITToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.EXITToolStripMenuItem1.Text = "EXIT"
        '
        'EDITToolStripMenuItem
        '
        Me.EDITToolStripMenuItem.Name = "EDITToolStripMenuItem"
        Me.EDITToolStripMenuItem.Size = New System.Drawing.Size(47, 21)
        Me.EDITToolStripMenuItem.Text = "EDIT"
        '
        'HELPToolStripMenuItem
        '
        Me.HELPToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ABOUTToolStripMenuItem, Me.BuildToolStripMenuItem})
        Me.HELPToolStripMenuItem.Name = "HELPToolStripMenuItem"
        Me.HELPToolStripMenuItem.Size = New System.Drawing.Size(49, 21)
        Me.HELPToolStripMenuItem.Text = "HELP"
        '
        'ABOUTToolStripMenuItem
        '
        Me.ABOUTToolStripMenuItem.Name = "ABOUTToolStripMenuItem"
        Me.ABOUTToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.ABOUTToolStripMenuItem.Text = "ABOUT"
        '
        'BuildToolStripMenuItem
        '
        Me.BuildToolStripMenuItem.Name = "BuildToolStripMenuItem"
        Me.BuildToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.BuildToolStripMenuItem.Text = "Build"
        '
        'SRFile
        '
        Me.SRFile.FileName = "tmp1.srf"
        Me.SRFile.Title = "Select A SRFile"
        '
        'fn
        '
        Me.fn.Location = New System.Drawing.Point(57, 37)
        Me.fn.Name = "fn"
        Me.fn.Size = New System.Drawing.Size(378, 27)
        Me.fn.TabIndex = 3
        Me.fn.Text = "(None)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "File:"
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(12, 67)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(433, 298)
        Me.TextBox1.TabIndex = 5
        Me.TextBox1.Text = ""
        '
        'HintLabel
        '
        Me.HintLabel.AutoSize = True
        Me.HintLabel.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.HintLabel.Location = New System.Drawing.Point(127, 160)
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.Size = New System.Drawing.Size(197, 48)
        Me.HintLabel.TabIndex = 6
        Me.HintLabel.Text = "If you want to edit," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please Open or Create" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a file." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Save
        '
        Me.Save.Title = "Save"
        '
        'FontDialog1
        '
        Me.FontDialog1.AllowScriptChange = False
        Me.FontDialog1.FontMustExist = True
        Me.FontDialog1.MaxSize = 30
        Me.FontDialog1.MinSize = 1
        Me.FontDialog1.ShowColor = True
        Me.FontDialog1.ShowEffects = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(457, 377)
        Me.Controls.Add(Me.HintLabel)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.fn)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "FAKEEDITOR"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MENUToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HELPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABOUTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuildToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EXITToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OPENAFILEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SRFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OtherFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SRFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CreateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fn As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents cls As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveASToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Save As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EDITToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents LockYourFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnlockYourFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
