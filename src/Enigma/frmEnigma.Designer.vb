Namespace Enigma
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnigma
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEnigma))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dfAppSearch = New System.Windows.Forms.TextBox()
        Me.pbExcelExport = New System.Windows.Forms.Button()
        Me.pbInfo = New System.Windows.Forms.Button()
        Me.pbCopy = New System.Windows.Forms.Button()
        Me.pbMasterKennwortChange = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.pbPrint = New System.Windows.Forms.Button()
        Me.pbPwdShow = New System.Windows.Forms.Button()
        Me.pbAendern = New System.Windows.Forms.Button()
        Me.pbLoeschen = New System.Windows.Forms.Button()
        Me.pbVerschluesseln = New System.Windows.Forms.Button()
        Me.pbExit = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dgvKlarText = New System.Windows.Forms.DataGridView()
        Me.colApp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWeb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUser = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPwd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSonstiges = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dgvKlarText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.dfAppSearch)
        Me.Panel1.Controls.Add(Me.pbExcelExport)
        Me.Panel1.Controls.Add(Me.pbInfo)
        Me.Panel1.Controls.Add(Me.pbCopy)
        Me.Panel1.Controls.Add(Me.pbMasterKennwortChange)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.pbPrint)
        Me.Panel1.Controls.Add(Me.pbPwdShow)
        Me.Panel1.Controls.Add(Me.pbAendern)
        Me.Panel1.Controls.Add(Me.pbLoeschen)
        Me.Panel1.Controls.Add(Me.pbVerschluesseln)
        Me.Panel1.Controls.Add(Me.pbExit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(817, 79)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.Panel2.BackgroundImage = My.Resources.Resources.lupe
        Me.Panel2.Location = New System.Drawing.Point(310, 19)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(18, 18)
        Me.Panel2.TabIndex = 238
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(69, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 16)
        Me.Label1.TabIndex = 237
        Me.Label1.Text = "Applikation suchen"
        '
        'dfAppSearch
        '
        Me.dfAppSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dfAppSearch.Location = New System.Drawing.Point(196, 17)
        Me.dfAppSearch.Name = "dfAppSearch"
        Me.dfAppSearch.Size = New System.Drawing.Size(136, 22)
        Me.dfAppSearch.TabIndex = 0
        '
        'pbExcelExport
        '
        Me.pbExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbExcelExport.BackColor = System.Drawing.Color.White
        Me.pbExcelExport.Image = My.Resources.Resources.excel
        Me.pbExcelExport.Location = New System.Drawing.Point(369, 10)
        Me.pbExcelExport.Name = "pbExcelExport"
        Me.pbExcelExport.Size = New System.Drawing.Size(40, 40)
        Me.pbExcelExport.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.pbExcelExport, "Liste der Kennwörter exportieren")
        Me.pbExcelExport.UseVisualStyleBackColor = False
        '
        'pbInfo
        '
        Me.pbInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbInfo.BackColor = System.Drawing.SystemColors.Control
        Me.pbInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbInfo.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.pbInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pbInfo.Image = My.Resources.Resources.info
        Me.pbInfo.Location = New System.Drawing.Point(722, 10)
        Me.pbInfo.Margin = New System.Windows.Forms.Padding(1)
        Me.pbInfo.Name = "pbInfo"
        Me.pbInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pbInfo.Size = New System.Drawing.Size(40, 40)
        Me.pbInfo.TabIndex = 9
        Me.pbInfo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.pbInfo, "Info und Hilfe")
        Me.pbInfo.UseVisualStyleBackColor = False
        '
        'pbCopy
        '
        Me.pbCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCopy.Image = My.Resources.Resources.copy
        Me.pbCopy.Location = New System.Drawing.Point(415, 10)
        Me.pbCopy.Name = "pbCopy"
        Me.pbCopy.Size = New System.Drawing.Size(40, 40)
        Me.pbCopy.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.pbCopy, "Markierten Wert in die Zwischenablage kopieren")
        Me.pbCopy.UseVisualStyleBackColor = True
        '
        'pbMasterKennwortChange
        '
        Me.pbMasterKennwortChange.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbMasterKennwortChange.Image = My.Resources.Resources.schluessel
        Me.pbMasterKennwortChange.Location = New System.Drawing.Point(503, 10)
        Me.pbMasterKennwortChange.Name = "pbMasterKennwortChange"
        Me.pbMasterKennwortChange.Size = New System.Drawing.Size(40, 40)
        Me.pbMasterKennwortChange.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.pbMasterKennwortChange, "Master Kennwort ändern")
        Me.pbMasterKennwortChange.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(5, 6)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(57, 58)
        Me.PictureBox2.TabIndex = 234
        Me.PictureBox2.TabStop = False
        '
        'pbPrint
        '
        Me.pbPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbPrint.Image = My.Resources.Resources.drucker
        Me.pbPrint.Location = New System.Drawing.Point(635, 10)
        Me.pbPrint.Name = "pbPrint"
        Me.pbPrint.Size = New System.Drawing.Size(40, 40)
        Me.pbPrint.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.pbPrint, "Liste der Kennwörter drucken (DIN A4 Quer)")
        Me.pbPrint.UseVisualStyleBackColor = True
        '
        'pbPwdShow
        '
        Me.pbPwdShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbPwdShow.Image = My.Resources.Resources.hide
        Me.pbPwdShow.Location = New System.Drawing.Point(459, 10)
        Me.pbPwdShow.Name = "pbPwdShow"
        Me.pbPwdShow.Size = New System.Drawing.Size(40, 40)
        Me.pbPwdShow.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.pbPwdShow, "Kennwörter verbergen")
        Me.pbPwdShow.UseVisualStyleBackColor = True
        '
        'pbAendern
        '
        Me.pbAendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbAendern.Image = CType(resources.GetObject("pbAendern.Image"), System.Drawing.Image)
        Me.pbAendern.Location = New System.Drawing.Point(547, 10)
        Me.pbAendern.Name = "pbAendern"
        Me.pbAendern.Size = New System.Drawing.Size(40, 40)
        Me.pbAendern.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.pbAendern, "Gewählen Eintrag ändern")
        Me.pbAendern.UseVisualStyleBackColor = True
        '
        'pbLoeschen
        '
        Me.pbLoeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbLoeschen.Image = My.Resources.Resources.loeschen
        Me.pbLoeschen.Location = New System.Drawing.Point(679, 10)
        Me.pbLoeschen.Name = "pbLoeschen"
        Me.pbLoeschen.Size = New System.Drawing.Size(40, 40)
        Me.pbLoeschen.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.pbLoeschen, "Gewählen Eintrag löschen")
        Me.pbLoeschen.UseVisualStyleBackColor = True
        '
        'pbVerschluesseln
        '
        Me.pbVerschluesseln.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbVerschluesseln.Image = CType(resources.GetObject("pbVerschluesseln.Image"), System.Drawing.Image)
        Me.pbVerschluesseln.Location = New System.Drawing.Point(591, 10)
        Me.pbVerschluesseln.Name = "pbVerschluesseln"
        Me.pbVerschluesseln.Size = New System.Drawing.Size(40, 40)
        Me.pbVerschluesseln.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.pbVerschluesseln, "Neuen Eintrag verschlüsseln")
        Me.pbVerschluesseln.UseVisualStyleBackColor = True
        '
        'pbExit
        '
        Me.pbExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbExit.BackColor = System.Drawing.Color.White
        Me.pbExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.pbExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pbExit.Image = My.Resources.Resources._exit
        Me.pbExit.Location = New System.Drawing.Point(765, 10)
        Me.pbExit.Margin = New System.Windows.Forms.Padding(1)
        Me.pbExit.Name = "pbExit"
        Me.pbExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pbExit.Size = New System.Drawing.Size(40, 40)
        Me.pbExit.TabIndex = 10
        Me.pbExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.pbExit, "Programm beenden")
        Me.pbExit.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 591)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(817, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(13, 17)
        Me.ToolStripStatusLabel1.Text = "  "
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(342, 17)
        Me.ToolStripStatusLabel2.Text = "Klick auf eine Zelle kopiert den Wert in die Zwischenablage. "
        '
        'dgvKlarText
        '
        Me.dgvKlarText.AllowUserToAddRows = False
        Me.dgvKlarText.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgvKlarText.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvKlarText.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvKlarText.BackgroundColor = System.Drawing.Color.White
        Me.dgvKlarText.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DarkRed
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvKlarText.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvKlarText.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvKlarText.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colApp, Me.colWeb, Me.colUser, Me.colMail, Me.colPwd, Me.colSonstiges})
        Me.dgvKlarText.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvKlarText.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvKlarText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvKlarText.GridColor = System.Drawing.SystemColors.ControlLight
        Me.dgvKlarText.Location = New System.Drawing.Point(0, 79)
        Me.dgvKlarText.MultiSelect = False
        Me.dgvKlarText.Name = "dgvKlarText"
        Me.dgvKlarText.ReadOnly = True
        Me.dgvKlarText.RowHeadersWidth = 21
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvKlarText.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvKlarText.RowTemplate.Height = 28
        Me.dgvKlarText.Size = New System.Drawing.Size(817, 512)
        Me.dgvKlarText.TabIndex = 1
        '
        'colApp
        '
        Me.colApp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colApp.HeaderText = "Applikation"
        Me.colApp.Name = "colApp"
        Me.colApp.ReadOnly = True
        Me.colApp.Width = 111
        '
        'colWeb
        '
        Me.colWeb.HeaderText = "Website"
        Me.colWeb.Name = "colWeb"
        Me.colWeb.ReadOnly = True
        Me.colWeb.Width = 90
        '
        'colUser
        '
        Me.colUser.HeaderText = "Benutzer"
        Me.colUser.Name = "colUser"
        Me.colUser.ReadOnly = True
        Me.colUser.Width = 93
        '
        'colMail
        '
        Me.colMail.HeaderText = "Mail"
        Me.colMail.Name = "colMail"
        Me.colMail.ReadOnly = True
        Me.colMail.Width = 62
        '
        'colPwd
        '
        Me.colPwd.HeaderText = "Kennwort"
        Me.colPwd.Name = "colPwd"
        Me.colPwd.ReadOnly = True
        Me.colPwd.Width = 95
        '
        'colSonstiges
        '
        Me.colSonstiges.HeaderText = "Sonstiges"
        Me.colSonstiges.Name = "colSonstiges"
        Me.colSonstiges.ReadOnly = True
        Me.colSonstiges.Width = 102
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(122, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.copy
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(121, 22)
        Me.ToolStripMenuItem1.Text = "Kopieren"
        '
        'PrintDocument1
        '
        Me.PrintDocument1.DocumentName = "Kennwörter"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'frmEnigma
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(817, 613)
        Me.Controls.Add(Me.dgvKlarText)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEnigma"
        Me.Text = "Enigma - Kennworte verschlüsseln und verwalten (Version 1.0 vom 08.11.2021)"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dgvKlarText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dgvKlarText As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbPrint As System.Windows.Forms.Button
    Friend WithEvents pbPwdShow As System.Windows.Forms.Button
    Friend WithEvents pbAendern As System.Windows.Forms.Button
    Friend WithEvents pbLoeschen As System.Windows.Forms.Button
    Friend WithEvents pbVerschluesseln As System.Windows.Forms.Button
    Friend WithEvents pbExit As System.Windows.Forms.Button
    Friend WithEvents pbMasterKennwortChange As System.Windows.Forms.Button
    Friend WithEvents pbCopy As System.Windows.Forms.Button
    Friend WithEvents pbInfo As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbExcelExport As System.Windows.Forms.Button
    Friend WithEvents dfAppSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents colApp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWeb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUser As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPwd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSonstiges As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

End Class
End Namespace
