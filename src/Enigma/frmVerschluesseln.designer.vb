Namespace Enigma
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerschluesseln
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVerschluesseln))
        Me.dfApp = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.dfUser = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.dfPwd = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dfPwdLaenge = New System.Windows.Forms.TextBox
        Me.pbPwdErzeugen = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.pbExit = New System.Windows.Forms.Button
        Me.pbSave = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.dfSonstiges = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.dfMail = New System.Windows.Forms.TextBox
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Label6 = New System.Windows.Forms.Label
        Me.dfWeb = New System.Windows.Forms.TextBox
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dfApp
        '
        Me.dfApp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dfApp.Location = New System.Drawing.Point(108, 88)
        Me.dfApp.Name = "dfApp"
        Me.dfApp.Size = New System.Drawing.Size(444, 22)
        Me.dfApp.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 23)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Applikation"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 150)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 23)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Benutzer"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dfUser
        '
        Me.dfUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dfUser.Location = New System.Drawing.Point(108, 151)
        Me.dfUser.Name = "dfUser"
        Me.dfUser.Size = New System.Drawing.Size(444, 22)
        Me.dfUser.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 214)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 23)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Kennwort"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dfPwd
        '
        Me.dfPwd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dfPwd.Location = New System.Drawing.Point(108, 214)
        Me.dfPwd.Name = "dfPwd"
        Me.dfPwd.Size = New System.Drawing.Size(444, 22)
        Me.dfPwd.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.dfPwdLaenge)
        Me.Panel1.Controls.Add(Me.pbPwdErzeugen)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.pbExit)
        Me.Panel1.Controls.Add(Me.pbSave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(564, 72)
        Me.Panel1.TabIndex = 6
        '
        'dfPwdLaenge
        '
        Me.dfPwdLaenge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfPwdLaenge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dfPwdLaenge.Location = New System.Drawing.Point(364, 17)
        Me.dfPwdLaenge.Name = "dfPwdLaenge"
        Me.dfPwdLaenge.Size = New System.Drawing.Size(53, 22)
        Me.dfPwdLaenge.TabIndex = 0
        Me.dfPwdLaenge.Text = "12"
        Me.dfPwdLaenge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.dfPwdLaenge, "Kennwortlänge für automatische Erzeugung")
        '
        'pbPwdErzeugen
        '
        Me.pbPwdErzeugen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbPwdErzeugen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbPwdErzeugen.Image = My.Resources.Resources.generator
        Me.pbPwdErzeugen.Location = New System.Drawing.Point(428, 8)
        Me.pbPwdErzeugen.Name = "pbPwdErzeugen"
        Me.pbPwdErzeugen.Size = New System.Drawing.Size(40, 40)
        Me.pbPwdErzeugen.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.pbPwdErzeugen, "Kennwort erzeugen")
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(7, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(57, 58)
        Me.PictureBox2.TabIndex = 234
        Me.PictureBox2.TabStop = False
        '
        'pbExit
        '
        Me.pbExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbExit.BackColor = System.Drawing.SystemColors.Control
        Me.pbExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.pbExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pbExit.Image = CType(resources.GetObject("pbExit.Image"), System.Drawing.Image)
        Me.pbExit.Location = New System.Drawing.Point(515, 8)
        Me.pbExit.Margin = New System.Windows.Forms.Padding(1)
        Me.pbExit.Name = "pbExit"
        Me.pbExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pbExit.Size = New System.Drawing.Size(40, 40)
        Me.pbExit.TabIndex = 3
        Me.pbExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.pbExit, "Abbrechen")
        Me.pbExit.UseVisualStyleBackColor = False
        '
        'pbSave
        '
        Me.pbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbSave.Image = CType(resources.GetObject("pbSave.Image"), System.Drawing.Image)
        Me.pbSave.Location = New System.Drawing.Point(471, 8)
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Size = New System.Drawing.Size(40, 40)
        Me.pbSave.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.pbSave, "Speichern")
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 243)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 23)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Sonstiges"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dfSonstiges
        '
        Me.dfSonstiges.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dfSonstiges.Location = New System.Drawing.Point(108, 246)
        Me.dfSonstiges.Name = "dfSonstiges"
        Me.dfSonstiges.Size = New System.Drawing.Size(444, 22)
        Me.dfSonstiges.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 183)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 23)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Mail"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dfMail
        '
        Me.dfMail.ContextMenuStrip = Me.ContextMenuStrip2
        Me.dfMail.ContextMenu = Nothing
        Me.dfMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dfMail.Location = New System.Drawing.Point(108, 183)
        Me.dfMail.Name = "dfMail"
        Me.dfMail.Size = New System.Drawing.Size(444, 22)
        Me.dfMail.TabIndex = 3
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(203, 48)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = My.Resources.Resources.mail
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(202, 22)
        Me.ToolStripMenuItem2.Text = "kontakt@postfach.example"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.mail
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(202, 22)
        Me.ToolStripMenuItem1.Text = "hallo@beispielfirma.example"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 23)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Website"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dfWeb
        '
        Me.dfWeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dfWeb.Location = New System.Drawing.Point(108, 119)
        Me.dfWeb.Name = "dfWeb"
        Me.dfWeb.Size = New System.Drawing.Size(444, 22)
        Me.dfWeb.TabIndex = 1
        '
        'frmVerschluesseln
        '
        Me.AcceptButton = Me.pbSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.pbExit
        Me.ClientSize = New System.Drawing.Size(564, 372)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dfWeb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dfMail)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dfSonstiges)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dfPwd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dfUser)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dfApp)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmVerschluesseln"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Daten verschlüsseln"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbExit As System.Windows.Forms.Button
    Friend WithEvents pbSave As System.Windows.Forms.Button
    Friend WithEvents dfApp As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dfUser As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dfPwd As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbPwdErzeugen As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents dfPwdLaenge As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dfSonstiges As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dfMail As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dfWeb As System.Windows.Forms.TextBox
End Class
End Namespace
