Namespace Enigma
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPwdEingeben
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPwdEingeben))
        Me.pbOk = New System.Windows.Forms.Button
        Me.pbExit = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.dfPwd = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbOk
        '
        Me.pbOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbOk.Image = CType(resources.GetObject("pbOk.Image"), System.Drawing.Image)
        Me.pbOk.Location = New System.Drawing.Point(192, 10)
        Me.pbOk.Name = "pbOk"
        Me.pbOk.Size = New System.Drawing.Size(30, 30)
        Me.pbOk.TabIndex = 1
        '
        'pbExit
        '
        Me.pbExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbExit.BackColor = System.Drawing.SystemColors.Control
        Me.pbExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.pbExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pbExit.Image = CType(resources.GetObject("pbExit.Image"), System.Drawing.Image)
        Me.pbExit.Location = New System.Drawing.Point(228, 10)
        Me.pbExit.Name = "pbExit"
        Me.pbExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pbExit.Size = New System.Drawing.Size(30, 30)
        Me.pbExit.TabIndex = 2
        Me.pbExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.pbExit.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(12, 122)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(244, 38)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Geben Sie das Master Kennwort zum Start des Programms ein."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dfPwd
        '
        Me.dfPwd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dfPwd.Location = New System.Drawing.Point(92, 84)
        Me.dfPwd.Name = "dfPwd"
        Me.dfPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.dfPwd.Size = New System.Drawing.Size(168, 21)
        Me.dfPwd.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(16, 84)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 24)
        Me.Label15.TabIndex = 232
        Me.Label15.Text = "Kennwort"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(5, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(57, 58)
        Me.PictureBox2.TabIndex = 233
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.pbExit)
        Me.Panel1.Controls.Add(Me.pbOk)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(265, 69)
        Me.Panel1.TabIndex = 234
        '
        'frmPwdEingeben
        '
        Me.AcceptButton = Me.pbOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.pbExit
        Me.ClientSize = New System.Drawing.Size(265, 175)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dfPwd)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPwdEingeben"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enigma - Kennwort eingeben"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbOk As System.Windows.Forms.Button
    Public WithEvents pbExit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dfPwd As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label

End Class
End Namespace
