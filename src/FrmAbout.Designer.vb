<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAbout
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents XpLetterBox1 As ptxp1102.XPLetterBox
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents Lbl_1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_3 As System.Windows.Forms.Label
    Friend WithEvents Lbl_4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_5 As System.Windows.Forms.Label


    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmAbout))
        Me.XpLetterBox1 = New ptxp1102.XPLetterBox
        Me.Lbl_5 = New System.Windows.Forms.Label
        Me.Lbl_4 = New System.Windows.Forms.Label
        Me.Lbl_3 = New System.Windows.Forms.Label
        Me.Lbl_2 = New System.Windows.Forms.Label
        Me.Lbl_1 = New System.Windows.Forms.Label
        Me.BtnOk = New System.Windows.Forms.Button
        Me.XpLetterBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'XpLetterBox1
        '
        Me.XpLetterBox1.BackColor = System.Drawing.Color.Transparent
        Me.XpLetterBox1.Controls.Add(Me.Lbl_5)
        Me.XpLetterBox1.Controls.Add(Me.Lbl_4)
        Me.XpLetterBox1.Controls.Add(Me.Lbl_3)
        Me.XpLetterBox1.Controls.Add(Me.Lbl_2)
        Me.XpLetterBox1.Controls.Add(Me.Lbl_1)
        Me.XpLetterBox1.Controls.Add(Me.BtnOk)
        Me.XpLetterBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XpLetterBox1.DockPadding.Bottom = 48
        Me.XpLetterBox1.DockPadding.Top = 48
        Me.XpLetterBox1.Icon = CType(resources.GetObject("XpLetterBox1.Icon"), System.Drawing.Icon)
        Me.XpLetterBox1.Location = New System.Drawing.Point(0, 0)
        Me.XpLetterBox1.Name = "XpLetterBox1"
        Me.XpLetterBox1.Size = New System.Drawing.Size(354, 208)
        Me.XpLetterBox1.TabIndex = 0
        '
        'Lbl_5
        '
        Me.Lbl_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_5.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Lbl_5.Location = New System.Drawing.Point(2, 136)
        Me.Lbl_5.Name = "Lbl_5"
        Me.Lbl_5.Size = New System.Drawing.Size(348, 16)
        Me.Lbl_5.TabIndex = 5
        Me.Lbl_5.Text = "5"
        Me.Lbl_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbl_5.UseMnemonic = False
        '
        'Lbl_4
        '
        Me.Lbl_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_4.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Lbl_4.Location = New System.Drawing.Point(2, 116)
        Me.Lbl_4.Name = "Lbl_4"
        Me.Lbl_4.Size = New System.Drawing.Size(348, 16)
        Me.Lbl_4.TabIndex = 4
        Me.Lbl_4.Text = "Programmversion"
        Me.Lbl_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbl_4.UseMnemonic = False
        '
        'Lbl_3
        '
        Me.Lbl_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_3.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Lbl_3.Location = New System.Drawing.Point(2, 94)
        Me.Lbl_3.Name = "Lbl_3"
        Me.Lbl_3.Size = New System.Drawing.Size(348, 16)
        Me.Lbl_3.TabIndex = 3
        Me.Lbl_3.Text = "3"
        Me.Lbl_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbl_3.UseMnemonic = False
        '
        'Lbl_2
        '
        Me.Lbl_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_2.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Lbl_2.Location = New System.Drawing.Point(2, 72)
        Me.Lbl_2.Name = "Lbl_2"
        Me.Lbl_2.Size = New System.Drawing.Size(348, 20)
        Me.Lbl_2.TabIndex = 2
        Me.Lbl_2.Text = "2"
        Me.Lbl_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbl_2.UseMnemonic = False
        '
        'Lbl_1
        '
        Me.Lbl_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_1.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Lbl_1.Location = New System.Drawing.Point(2, 50)
        Me.Lbl_1.Name = "Lbl_1"
        Me.Lbl_1.Size = New System.Drawing.Size(348, 20)
        Me.Lbl_1.TabIndex = 1
        Me.Lbl_1.Text = "1"
        Me.Lbl_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbl_1.UseMnemonic = False
        '
        'BtnOk
        '
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnOk.Location = New System.Drawing.Point(130, 173)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(100, 25)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "&Ok"
        '
        'FrmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(354, 208)
        Me.Controls.Add(Me.XpLetterBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.XpLetterBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
