' Builds the about dialog: on load it fills the labels with localized text and the assembly
' version, flattens the control styles, then themes every control and recolors the five labels for
' the current style. Theming walks the whole control tree recursively, so nested controls are
' included too. Layout is suspended for the whole load, so these changes are laid out once.
Imports XpStyles

Public Class FrmAbout

    Private Sub FrmAbout_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim AssemblyInfo As New AssemblyInfo
        Dim Style As New XpStyles.Create

        Me.SuspendLayout()
        'load
        AboutLanguage()
        Lbl_5.Text = AssemblyInfo.Version
        Style.SetControlsToFlatStyle(New Control, Me, False)
        FrmSetStyle(Aktuel_Style)
        Application.DoEvents()
        Me.ResumeLayout()
    End Sub

    Private Sub FrmSetStyle(ByVal SetMyStyle As Object)
        SetThemeMain(Me, SetMyStyle)
        ' Only the three listed styles change the label colors; any other value leaves them as the
        ' designer set them.
        Select Case Aktuel_Style
            Case Is = style_1
                Lbl_1.ForeColor = SystemColors.Highlight
                Lbl_2.ForeColor = SystemColors.Highlight
                Lbl_3.ForeColor = SystemColors.Highlight
                Lbl_4.ForeColor = SystemColors.Highlight
                Lbl_5.ForeColor = SystemColors.Highlight
            Case Is = style_2
                Lbl_1.ForeColor = Color.DarkOliveGreen
                Lbl_2.ForeColor = Color.DarkOliveGreen
                Lbl_3.ForeColor = Color.DarkOliveGreen
                Lbl_4.ForeColor = Color.DarkOliveGreen
                Lbl_5.ForeColor = Color.DarkOliveGreen
            Case Is = style_3
                Lbl_1.ForeColor = Color.DimGray
                Lbl_2.ForeColor = Color.DimGray
                Lbl_3.ForeColor = Color.DimGray
                Lbl_4.ForeColor = Color.DimGray
                Lbl_5.ForeColor = Color.DimGray
        End Select
    End Sub

    ''' <summary>
    ''' Depth-first: assigns the theme to the control if it implements IThemed, then recurses into
    ''' each child, so the whole tree below the form is covered.
    ''' </summary>
    Private Sub SetThemeMain(ByVal ctrl As Control, ByVal theme As ptxp1102.ThemeStyle)
        If TypeOf ctrl Is ptxp1102.IThemed Then
            DirectCast(ctrl, ptxp1102.IThemed).Theme = theme
        End If

        Dim child As Control

        For Each child In ctrl.Controls
            SetThemeMain(child, theme)
        Next

    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        Me.Close()
    End Sub

    Private Sub AboutLanguage()
        Lbl_1.Text = a1g() & " " & a1h()
        Lbl_2.Text = a1k()
        Lbl_3.Text = a1i()
    End Sub

End Class
