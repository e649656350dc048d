' Turns a WinForms ToolTip into a captioned balloon by reaching its underlying native window
' through reflection and changing it with Win32 calls. CustomBalloon rewrites the window style
' first, then sends the title and color messages to the same handle.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Reflection

Public Class ptToolTipBalloon

    Private Enum ToolTipStyle As Integer
        TTS_BALLOON = 64
        WS_BORDER = &H800000
        TTS_NOPREFIX = 2
        TTM_SETTITLE = &H400 + 32
        TTM_UPDATETIPTEXT = &H400 + 12
        TTM_SETTIPBKCOLOR = &H400 + 19
        TTM_SETTIPTEXTCOLOR = &H400 + 20
    End Enum

    Private Enum ToolTipIcon As Integer
        TTI_INFO = 1
        TTI_WARNING = 2
        TTI_ERROR = 3
    End Enum


    Public Sub CustomBalloon(ByVal tip As ToolTip, ByVal CtlCaption As String, Optional ByVal style As Integer = 0)
        ' ToolTip exposes no public handle, so its private field named window is read by
        ' reflection; GetValue throws if that field is not found.
        Dim tip_window As NativeWindow = CType(GetType(System.Windows.Forms.ToolTip).GetField("window", _
                                     BindingFlags.NonPublic Or _
                                     BindingFlags.Instance).GetValue(tip), NativeWindow)


        ' Index -16 is GWL_STYLE; the incoming style argument is overwritten with the window's
        ' current style bits.
        style = Win32.GetWindowLong(tip_window.Handle, -16)
        style = style And Not ToolTipStyle.WS_BORDER
        style = style Or ToolTipStyle.TTS_BALLOON Or ToolTipStyle.TTS_NOPREFIX

        Win32.SetWindowLong(tip_window.Handle, -16, style)

        SetToolTipCaption(tip_window, CtlCaption)
        SetToolTipBackColor(tip_window, Color.GhostWhite)
        SetToolTipForeColor(tip_window, Color.CornflowerBlue)
    End Sub

    Private Sub SetToolTipCaption(ByVal tip As NativeWindow, ByVal Caption As String)
        ' TTI_INFO shows the info icon beside the caption.
        Win32.SendMessage(tip.Handle, ToolTipStyle.TTM_SETTITLE, ToolTipIcon.TTI_INFO, Caption)
    End Sub

    Private Sub SetToolTipBackColor(ByVal tip As NativeWindow, ByVal c As System.Drawing.Color)
        ' Rebuilding the color from R, G and B drops alpha; ToWin32 packs it as 0x00BBGGRR, so
        ' CornflowerBlue (100, 149, 237) becomes &HED9564.
        Dim cr As Integer = ColorTranslator.ToWin32(Color.FromArgb(c.R, c.G, c.B))
        Win32.SetToolColors(tip.Handle, ToolTipStyle.TTM_SETTIPBKCOLOR, cr, 0)
    End Sub

    Private Sub SetToolTipForeColor(ByVal tip As NativeWindow, ByVal c As System.Drawing.Color)
        Dim cr As Integer = ColorTranslator.ToWin32(Color.FromArgb(c.R, c.G, c.B))
        Win32.SetToolColors(tip.Handle, ToolTipStyle.TTM_SETTIPTEXTCOLOR, cr, 0)
    End Sub

End Class
