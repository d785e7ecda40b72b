Namespace Enigma
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStartPwdCreate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStartPwdCreate))
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.dfPwdStart = New System.Windows.Forms.TextBox
        Me.lbPwdStart = New System.Windows.Forms.Label
        Me.pbOk = New System.Windows.Forms.Button
        Me.pbExit = New System.Windows.Forms.Button
        Me.lb1 = New System.Windows.Forms.Label
        Me.lb2 = New System.Windows.Forms.Label
        Me.dfFaktor1 = New System.Windows.Forms.TextBox
        Me.lb3 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lb0 = New System.Windows.Forms.Label
        Me.dfFaktor2 = New System.Windows.Forms.TextBox
        Me.lb4 = New System.Windows.Forms.Label
        Me.dfFaktor3 = New System.Windows.Forms.TextBox
        Me.lb5 = New System.Windows.Forms.Label
        Me.dfPwdStartWiederholung = New System.Windows.Forms.TextBox
        Me.lbPwdStartWiederholung = New System.Windows.Forms.Label
        Me.dfPwdStartAlt = New System.Windows.Forms.TextBox
        Me.lbPwdAlt = New System.Windows.Forms.Label
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(4, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(57, 58)
        Me.PictureBox2.TabIndex = 239
        Me.PictureBox2.TabStop = False
        '
        'dfPwdStart
        '
        Me.dfPwdStart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dfPwdStart.Location = New System.Drawing.Point(196, 81)
        Me.dfPwdStart.Name = "dfPwdStart"
        Me.dfPwdStart.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.dfPwdStart.Size = New System.Drawing.Size(197, 21)
        Me.dfPwdStart.TabIndex = 0
        '
        'lbPwdStart
        '
        Me.lbPwdStart.Location = New System.Drawing.Point(36, 78)
        Me.lbPwdStart.Name = "lbPwdStart"
        Me.lbPwdStart.Size = New System.Drawing.Size(154, 24)
        Me.lbPwdStart.TabIndex = 238
        Me.lbPwdStart.Text = "Master Kennwort"
        Me.lbPwdStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pbOk
        '
        Me.pbOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbOk.Image = CType(resources.GetObject("pbOk.Image"), System.Drawing.Image)
        Me.pbOk.Location = New System.Drawing.Point(329, 10)
        Me.pbOk.Name = "pbOk"
        Me.pbOk.Size = New System.Drawing.Size(30, 30)
        Me.pbOk.TabIndex = 20
        '
        'pbExit
        '
        Me.pbExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbExit.BackColor = System.Drawing.SystemColors.Control
        Me.pbExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.pbExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pbExit.Image = CType(resources.GetObject("pbExit.Image"), System.Drawing.Image)
        Me.pbExit.Location = New System.Drawing.Point(365, 10)
        Me.pbExit.Name = "pbExit"
        Me.pbExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pbExit.Size = New System.Drawing.Size(30, 30)
        Me.pbExit.TabIndex = 21
        Me.pbExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.pbExit.UseVisualStyleBackColor = False
        '
        'lb1
        '
        Me.lb1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lb1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lb1.Location = New System.Drawing.Point(67, 139)
        Me.lb1.Name = "lb1"
        Me.lb1.Size = New System.Drawing.Size(326, 40)
        Me.lb1.TabIndex = 237
        Me.lb1.Text = "Legen Sie Ihr persönliches Kennwort fest. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Dieses Kennwort müssen Sie bei jedem Start eingeben."
        Me.lb1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lb2
        '
        Me.lb2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lb2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lb2.Location = New System.Drawing.Point(67, 271)
        Me.lb2.Name = "lb2"
        Me.lb2.Size = New System.Drawing.Size(325, 42)
        Me.lb2.TabIndex = 240
        Me.lb2.Text = "Es wurden 3 Gleitkomma Zufallszahlen für Ihre persöhnliche Verschlüssellung erzeu" & _
            "gt."
        Me.lb2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dfFaktor1
        '
        Me.dfFaktor1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dfFaktor1.Location = New System.Drawing.Point(196, 182)
        Me.dfFaktor1.Name = "dfFaktor1"
        Me.dfFaktor1.ReadOnly = True
        Me.dfFaktor1.Size = New System.Drawing.Size(197, 21)
        Me.dfFaktor1.TabIndex = 241
        Me.dfFaktor1.TabStop = False
        '
        'lb3
        '
        Me.lb3.Location = New System.Drawing.Point(55, 181)
        Me.lb3.Name = "lb3"
        Me.lb3.Size = New System.Drawing.Size(135, 24)
        Me.lb3.TabIndex = 242
        Me.lb3.Text = "Faktor 1"
        Me.lb3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lb0)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.pbExit)
        Me.Panel1.Controls.Add(Me.pbOk)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(409, 71)
        Me.Panel1.TabIndex = 243
        '
        'lb0
        '
        Me.lb0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lb0.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lb0.Location = New System.Drawing.Point(73, 7)
        Me.lb0.Name = "lb0"
        Me.lb0.Size = New System.Drawing.Size(256, 41)
        Me.lb0.TabIndex = 240
        Me.lb0.Text = "Enigma wird zum ersten Mal gestartet."
        Me.lb0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dfFaktor2
        '
        Me.dfFaktor2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dfFaktor2.Location = New System.Drawing.Point(196, 209)
        Me.dfFaktor2.Name = "dfFaktor2"
        Me.dfFaktor2.ReadOnly = True
        Me.dfFaktor2.Size = New System.Drawing.Size(197, 21)
        Me.dfFaktor2.TabIndex = 244
        Me.dfFaktor2.TabStop = False
        '
        'lb4
        '
        Me.lb4.Location = New System.Drawing.Point(55, 209)
        Me.lb4.Name = "lb4"
        Me.lb4.Size = New System.Drawing.Size(135, 24)
        Me.lb4.TabIndex = 245
        Me.lb4.Text = "Faktor 2"
        Me.lb4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dfFaktor3
        '
        Me.dfFaktor3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dfFaktor3.Location = New System.Drawing.Point(196, 236)
        Me.dfFaktor3.Name = "dfFaktor3"
        Me.dfFaktor3.ReadOnly = True
        Me.dfFaktor3.Size = New System.Drawing.Size(197, 21)
        Me.dfFaktor3.TabIndex = 246
        Me.dfFaktor3.TabStop = False
        '
        'lb5
        '
        Me.lb5.Location = New System.Drawing.Point(55, 234)
        Me.lb5.Name = "lb5"
        Me.lb5.Size = New System.Drawing.Size(135, 24)
        Me.lb5.TabIndex = 247
        Me.lb5.Text = "Faktor 3"
        Me.lb5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dfPwdStartWiederholung
        '
        Me.dfPwdStartWiederholung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dfPwdStartWiederholung.Location = New System.Drawing.Point(196, 110)
        Me.dfPwdStartWiederholung.Name = "dfPwdStartWiederholung"
        Me.dfPwdStartWiederholung.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.dfPwdStartWiederholung.Size = New System.Drawing.Size(197, 21)
        Me.dfPwdStartWiederholung.TabIndex = 1
        '
        'lbPwdStartWiederholung
        '
        Me.lbPwdStartWiederholung.Location = New System.Drawing.Point(6, 101)
        Me.lbPwdStartWiederholung.Name = "lbPwdStartWiederholung"
        Me.lbPwdStartWiederholung.Size = New System.Drawing.Size(184, 38)
        Me.lbPwdStartWiederholung.TabIndex = 249
        Me.lbPwdStartWiederholung.Text = "Master Kennwort wiederholen"
        Me.lbPwdStartWiederholung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dfPwdStartAlt
        '
        Me.dfPwdStartAlt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dfPwdStartAlt.Location = New System.Drawing.Point(196, 312)
        Me.dfPwdStartAlt.Name = "dfPwdStartAlt"
        Me.dfPwdStartAlt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.dfPwdStartAlt.Size = New System.Drawing.Size(197, 21)
        Me.dfPwdStartAlt.TabIndex = 250
        '
        'lbPwdAlt
        '
        Me.lbPwdAlt.Location = New System.Drawing.Point(36, 309)
        Me.lbPwdAlt.Name = "lbPwdAlt"
        Me.lbPwdAlt.Size = New System.Drawing.Size(154, 24)
        Me.lbPwdAlt.TabIndex = 251
        Me.lbPwdAlt.Text = "Master Kennwort Alt"
        Me.lbPwdAlt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmStartPwdCreate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(409, 350)
        Me.Controls.Add(Me.dfPwdStartAlt)
        Me.Controls.Add(Me.lbPwdAlt)
        Me.Controls.Add(Me.dfPwdStartWiederholung)
        Me.Controls.Add(Me.lbPwdStartWiederholung)
        Me.Controls.Add(Me.dfFaktor3)
        Me.Controls.Add(Me.lb5)
        Me.Controls.Add(Me.dfFaktor2)
        Me.Controls.Add(Me.lb4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dfFaktor1)
        Me.Controls.Add(Me.lb3)
        Me.Controls.Add(Me.lb2)
        Me.Controls.Add(Me.dfPwdStart)
        Me.Controls.Add(Me.lbPwdStart)
        Me.Controls.Add(Me.lb1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStartPwdCreate"
        Me.Text = "Enigma - Master Kennwort erzeugen"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents dfPwdStart As System.Windows.Forms.TextBox
    Friend WithEvents lbPwdStart As System.Windows.Forms.Label
    Friend WithEvents pbOk As System.Windows.Forms.Button
    Public WithEvents pbExit As System.Windows.Forms.Button
    Friend WithEvents lb1 As System.Windows.Forms.Label
    Friend WithEvents lb2 As System.Windows.Forms.Label
    Friend WithEvents dfFaktor1 As System.Windows.Forms.TextBox
    Friend WithEvents lb3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lb0 As System.Windows.Forms.Label
    Friend WithEvents dfFaktor2 As System.Windows.Forms.TextBox
    Friend WithEvents lb4 As System.Windows.Forms.Label
    Friend WithEvents dfFaktor3 As System.Windows.Forms.TextBox
    Friend WithEvents lb5 As System.Windows.Forms.Label
    Friend WithEvents dfPwdStartWiederholung As System.Windows.Forms.TextBox
    Friend WithEvents lbPwdStartWiederholung As System.Windows.Forms.Label
    Friend WithEvents dfPwdStartAlt As System.Windows.Forms.TextBox
    Friend WithEvents lbPwdAlt As System.Windows.Forms.Label
End Class
End Namespace
