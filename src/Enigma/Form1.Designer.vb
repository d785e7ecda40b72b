Namespace Enigma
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.CheckBoxReadOnlyEN = New System.Windows.Forms.CheckBox()
        Me.CheckBoxDelete = New System.Windows.Forms.CheckBox()
        Me.lblFileSize = New System.Windows.Forms.Label()
        Me.CheckBox00 = New System.Windows.Forms.CheckBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.btnEncrypt = New System.Windows.Forms.Button()
        Me.txtPass2 = New System.Windows.Forms.TextBox()
        Me.txtPass1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtTarget2 = New System.Windows.Forms.TextBox()
        Me.txtTarget1 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.CheckBoxReadOnly = New System.Windows.Forms.CheckBox()
        Me.CheckBox01 = New System.Windows.Forms.CheckBox()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.btnDecrypt = New System.Windows.Forms.Button()
        Me.txtPassD = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.txtTargetD2 = New System.Windows.Forms.TextBox()
        Me.txtTargetD1 = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MnuMainMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuAboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuBuyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAbout = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuChoiseEniFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuGetAllEniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBuy = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(1, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(566, 300)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CheckBoxReadOnlyEN)
        Me.TabPage1.Controls.Add(Me.CheckBoxDelete)
        Me.TabPage1.Controls.Add(Me.lblFileSize)
        Me.TabPage1.Controls.Add(Me.CheckBox00)
        Me.TabPage1.Controls.Add(Me.ProgressBar1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.btnEncrypt)
        Me.TabPage1.Controls.Add(Me.txtPass2)
        Me.TabPage1.Controls.Add(Me.txtPass1)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.txtTarget2)
        Me.TabPage1.Controls.Add(Me.txtTarget1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(558, 274)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Криптиране"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'CheckBoxReadOnlyEN
        '
        Me.CheckBoxReadOnlyEN.AutoSize = True
        Me.CheckBoxReadOnlyEN.Location = New System.Drawing.Point(10, 195)
        Me.CheckBoxReadOnlyEN.Name = "CheckBoxReadOnlyEN"
        Me.CheckBoxReadOnlyEN.Size = New System.Drawing.Size(155, 17)
        Me.CheckBoxReadOnlyEN.TabIndex = 9
        Me.CheckBoxReadOnlyEN.Text = "Направи 'само за четене'"
        Me.CheckBoxReadOnlyEN.UseVisualStyleBackColor = True
        '
        'CheckBoxDelete
        '
        Me.CheckBoxDelete.AutoSize = True
        Me.CheckBoxDelete.ForeColor = System.Drawing.Color.Blue
        Me.CheckBoxDelete.Location = New System.Drawing.Point(10, 172)
        Me.CheckBoxDelete.Name = "CheckBoxDelete"
        Me.CheckBoxDelete.Size = New System.Drawing.Size(254, 17)
        Me.CheckBoxDelete.TabIndex = 8
        Me.CheckBoxDelete.Text = "След криптиране, изтрий оригиналния файл!"
        Me.CheckBoxDelete.UseVisualStyleBackColor = True
        '
        'lblFileSize
        '
        Me.lblFileSize.AutoSize = True
        Me.lblFileSize.Location = New System.Drawing.Point(164, 75)
        Me.lblFileSize.Name = "lblFileSize"
        Me.lblFileSize.Size = New System.Drawing.Size(16, 13)
        Me.lblFileSize.TabIndex = 14
        Me.lblFileSize.Text = "---"
        '
        'CheckBox00
        '
        Me.CheckBox00.AutoSize = True
        Me.CheckBox00.Location = New System.Drawing.Point(10, 218)
        Me.CheckBox00.Name = "CheckBox00"
        Me.CheckBox00.Size = New System.Drawing.Size(262, 17)
        Me.CheckBox00.TabIndex = 10
        Me.CheckBox00.Text = "След криптиране, отвори съдържащата папка"
        Me.CheckBox00.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(11, 245)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(407, 23)
        Me.ProgressBar1.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Повтори парола:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Задай парола:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(154, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Локация за криптиран файл:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Файл за криптиране:"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(167, 149)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(105, 17)
        Me.CheckBox1.TabIndex = 7
        Me.CheckBox1.Text = "Покажи парола"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'btnEncrypt
        '
        Me.btnEncrypt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnEncrypt.ForeColor = System.Drawing.Color.Blue
        Me.btnEncrypt.Location = New System.Drawing.Point(424, 245)
        Me.btnEncrypt.Name = "btnEncrypt"
        Me.btnEncrypt.Size = New System.Drawing.Size(124, 23)
        Me.btnEncrypt.TabIndex = 12
        Me.btnEncrypt.Text = "Криптирай !"
        Me.btnEncrypt.UseVisualStyleBackColor = True
        '
        'txtPass2
        '
        Me.txtPass2.Location = New System.Drawing.Point(167, 123)
        Me.txtPass2.MaxLength = 1000
        Me.txtPass2.Name = "txtPass2"
        Me.txtPass2.Size = New System.Drawing.Size(170, 20)
        Me.txtPass2.TabIndex = 6
        '
        'txtPass1
        '
        Me.txtPass1.Location = New System.Drawing.Point(167, 97)
        Me.txtPass1.MaxLength = 1000
        Me.txtPass1.Name = "txtPass1"
        Me.txtPass1.Size = New System.Drawing.Size(170, 20)
        Me.txtPass1.TabIndex = 5
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(422, 41)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(125, 23)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Задай друга папка ..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.ForeColor = System.Drawing.Color.Blue
        Me.Button1.Location = New System.Drawing.Point(422, 15)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(125, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Избери файл..."
        Me.Button1.UseVisualStyleBackColor = False
        '
        'txtTarget2
        '
        Me.txtTarget2.Location = New System.Drawing.Point(167, 43)
        Me.txtTarget2.MaxLength = 4000
        Me.txtTarget2.Name = "txtTarget2"
        Me.txtTarget2.ReadOnly = True
        Me.txtTarget2.Size = New System.Drawing.Size(250, 20)
        Me.txtTarget2.TabIndex = 3
        '
        'txtTarget1
        '
        Me.txtTarget1.Location = New System.Drawing.Point(167, 17)
        Me.txtTarget1.MaxLength = 4000
        Me.txtTarget1.Name = "txtTarget1"
        Me.txtTarget1.ReadOnly = True
        Me.txtTarget1.Size = New System.Drawing.Size(250, 20)
        Me.txtTarget1.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CheckBoxReadOnly)
        Me.TabPage2.Controls.Add(Me.CheckBox01)
        Me.TabPage2.Controls.Add(Me.ProgressBar2)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.CheckBox2)
        Me.TabPage2.Controls.Add(Me.btnDecrypt)
        Me.TabPage2.Controls.Add(Me.txtPassD)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.txtTargetD2)
        Me.TabPage2.Controls.Add(Me.txtTargetD1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(558, 274)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Декриптиране"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'CheckBoxReadOnly
        '
        Me.CheckBoxReadOnly.AutoSize = True
        Me.CheckBoxReadOnly.Location = New System.Drawing.Point(10, 172)
        Me.CheckBoxReadOnly.Name = "CheckBoxReadOnly"
        Me.CheckBoxReadOnly.Size = New System.Drawing.Size(155, 17)
        Me.CheckBoxReadOnly.TabIndex = 6
        Me.CheckBoxReadOnly.Text = "Направи 'само за четене'"
        Me.CheckBoxReadOnly.UseVisualStyleBackColor = True
        '
        'CheckBox01
        '
        Me.CheckBox01.AutoSize = True
        Me.CheckBox01.Location = New System.Drawing.Point(10, 195)
        Me.CheckBox01.Name = "CheckBox01"
        Me.CheckBox01.Size = New System.Drawing.Size(274, 17)
        Me.CheckBox01.TabIndex = 7
        Me.CheckBox01.Text = "След декриптиране, отвори съдържащата папка"
        Me.CheckBox01.UseVisualStyleBackColor = True
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(10, 245)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(407, 23)
        Me.ProgressBar2.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Парола:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(166, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Локация за декриптиран файл:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Файл за декриптиране:"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(172, 123)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(105, 17)
        Me.CheckBox2.TabIndex = 5
        Me.CheckBox2.Text = "Покажи парола"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'btnDecrypt
        '
        Me.btnDecrypt.ForeColor = System.Drawing.Color.Blue
        Me.btnDecrypt.Location = New System.Drawing.Point(422, 245)
        Me.btnDecrypt.Name = "btnDecrypt"
        Me.btnDecrypt.Size = New System.Drawing.Size(125, 23)
        Me.btnDecrypt.TabIndex = 9
        Me.btnDecrypt.Text = "Декриптирай !"
        Me.btnDecrypt.UseVisualStyleBackColor = True
        '
        'txtPassD
        '
        Me.txtPassD.Location = New System.Drawing.Point(172, 97)
        Me.txtPassD.MaxLength = 1000
        Me.txtPassD.Name = "txtPassD"
        Me.txtPassD.Size = New System.Drawing.Size(170, 20)
        Me.txtPassD.TabIndex = 4
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(422, 41)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(125, 23)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Задай друга папка..."
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.ForeColor = System.Drawing.Color.Blue
        Me.Button3.Location = New System.Drawing.Point(422, 15)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(125, 23)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "Избери .eni файл..."
        Me.Button3.UseVisualStyleBackColor = True
        '
        'txtTargetD2
        '
        Me.txtTargetD2.Location = New System.Drawing.Point(172, 43)
        Me.txtTargetD2.MaxLength = 4000
        Me.txtTargetD2.Name = "txtTargetD2"
        Me.txtTargetD2.ReadOnly = True
        Me.txtTargetD2.Size = New System.Drawing.Size(245, 20)
        Me.txtTargetD2.TabIndex = 2
        '
        'txtTargetD1
        '
        Me.txtTargetD1.Location = New System.Drawing.Point(172, 17)
        Me.txtTargetD1.MaxLength = 4000
        Me.txtTargetD1.Name = "txtTargetD1"
        Me.txtTargetD1.ReadOnly = True
        Me.txtTargetD1.Size = New System.Drawing.Size(245, 20)
        Me.txtTargetD1.TabIndex = 0
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 365)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(564, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(141, 17)
        Me.ToolStripStatusLabel1.Text = "www.author-site.example"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(22, 17)
        Me.ToolStripStatusLabel2.Text = "---"
        Me.ToolStripStatusLabel2.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuMainMenuToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(564, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MnuMainMenuToolStripMenuItem
        '
        Me.MnuMainMenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuAboutToolStripMenuItem, Me.MnuBuyToolStripMenuItem, Me.MnuRegisterToolStripMenuItem})
        Me.MnuMainMenuToolStripMenuItem.Name = "MnuMainMenuToolStripMenuItem"
        Me.MnuMainMenuToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.MnuMainMenuToolStripMenuItem.Text = "Меню"
        '
        'MnuAboutToolStripMenuItem
        '
        Me.MnuAboutToolStripMenuItem.Name = "MnuAboutToolStripMenuItem"
        Me.MnuAboutToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.MnuAboutToolStripMenuItem.Text = "За програмата..."
        '
        'MnuBuyToolStripMenuItem
        '
        Me.MnuBuyToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.MnuBuyToolStripMenuItem.Name = "MnuBuyToolStripMenuItem"
        Me.MnuBuyToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.MnuBuyToolStripMenuItem.Text = "Как да закупя ?"
        '
        'MnuRegisterToolStripMenuItem
        '
        Me.MnuRegisterToolStripMenuItem.ForeColor = System.Drawing.Color.Red
        Me.MnuRegisterToolStripMenuItem.Name = "MnuRegisterToolStripMenuItem"
        Me.MnuRegisterToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.MnuRegisterToolStripMenuItem.Text = "Регистрирай"
        '
        'btnAbout
        '
        Me.btnAbout.Location = New System.Drawing.Point(429, 334)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(124, 23)
        Me.btnAbout.TabIndex = 17
        Me.btnAbout.Text = "За програмата"
        Me.btnAbout.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuChoiseEniFileToolStripMenuItem, Me.MnuGetAllEniToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(340, 48)
        '
        'MnuChoiseEniFileToolStripMenuItem
        '
        Me.MnuChoiseEniFileToolStripMenuItem.Name = "MnuChoiseEniFileToolStripMenuItem"
        Me.MnuChoiseEniFileToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.MnuChoiseEniFileToolStripMenuItem.Text = "Избери .ENI файл ... (ако знаете къде се намира)"
        '
        'MnuGetAllEniToolStripMenuItem
        '
        Me.MnuGetAllEniToolStripMenuItem.Name = "MnuGetAllEniToolStripMenuItem"
        Me.MnuGetAllEniToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.MnuGetAllEniToolStripMenuItem.Text = "Покажи ВСИЧКИ криптирани файлове ..."
        '
        'btnBuy
        '
        Me.btnBuy.ForeColor = System.Drawing.Color.Blue
        Me.btnBuy.Location = New System.Drawing.Point(299, 334)
        Me.btnBuy.Name = "btnBuy"
        Me.btnBuy.Size = New System.Drawing.Size(124, 23)
        Me.btnBuy.TabIndex = 16
        Me.btnBuy.Text = "Как да закупя ?"
        Me.btnBuy.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 387)
        Me.Controls.Add(Me.btnBuy)
        Me.Controls.Add(Me.btnAbout)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Енигма 1.6"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtTarget2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTarget1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnEncrypt As System.Windows.Forms.Button
    Friend WithEvents txtPass2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPass1 As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MnuMainMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnDecrypt As System.Windows.Forms.Button
    Friend WithEvents txtPassD As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents txtTargetD2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTargetD1 As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CheckBox00 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox01 As System.Windows.Forms.CheckBox
    Friend WithEvents lblFileSize As System.Windows.Forms.Label
    Friend WithEvents MnuAboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CheckBoxDelete As System.Windows.Forms.CheckBox
    Friend WithEvents MnuBuyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MnuChoiseEniFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuGetAllEniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBoxReadOnly As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxReadOnlyEN As System.Windows.Forms.CheckBox
    Friend WithEvents btnBuy As System.Windows.Forms.Button

End Class
End Namespace
