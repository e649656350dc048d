' Stand-in for the ptxp1102 control library and its XpStyles helper, which no registry serves. It
' holds only the members that the forms and start.vb use: themed panels that draw their header,
' a link label with an icon, and the manifest that turns visual styles on.
Imports System.IO

Namespace Global.ptxp1102

    Public Enum ThemeStyle
        NormalColor
        HomeStead
        Metallic
        Unthemed
    End Enum

    Public Enum TaskBoxStyle
        Normal
    End Enum

    Public Interface IThemed
        Property Theme As ThemeStyle
    End Interface

    Public Class XPTaskPanel
        Inherits Panel
        Implements IThemed

        Public Property Theme As ThemeStyle Implements IThemed.Theme
            Get
                Return _theme
            End Get
            Set(ByVal value As ThemeStyle)
                _theme = value
                Invalidate()
            End Set
        End Property
        Private _theme As ThemeStyle
    End Class

    ''' <summary>Draws Icon and HeaderText in the header strip that DockPadding.Top keeps free.</summary>
    Public Class XPHeaderBox
        Inherits XPTaskPanel

        Public Property HeaderText As String
            Get
                Return _headerText
            End Get
            Set(ByVal value As String)
                _headerText = value
                Invalidate()
            End Set
        End Property
        Private _headerText As String = ""

        Public Property Icon As Icon
            Get
                Return _icon
            End Get
            Set(ByVal value As Icon)
                _icon = value
                Invalidate()
            End Set
        End Property
        Private _icon As Icon

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim header As New Rectangle(0, 0, Width, DockPadding.Top - 4)
            If header.Height <= 0 Then Return
            Dim back As Color, fore As Color
            Select Case Theme
                Case ThemeStyle.NormalColor
                    back = Color.RoyalBlue : fore = Color.White
                Case ThemeStyle.HomeStead
                    back = Color.OliveDrab : fore = Color.White
                Case ThemeStyle.Metallic
                    back = Color.Silver : fore = Color.Black
                Case Else
                    back = SystemColors.ActiveCaption : fore = SystemColors.ActiveCaptionText
            End Select
            Using brush As New SolidBrush(back)
                e.Graphics.FillRectangle(brush, header)
            End Using
            Dim textLeft As Integer = 8
            If _icon IsNot Nothing Then
                e.Graphics.DrawIcon(_icon, New Rectangle(4, (header.Height - 32) \ 2, 32, 32))
                textLeft = 40
            End If
            Using bold As New Font(Font, FontStyle.Bold)
                TextRenderer.DrawText(e.Graphics, _headerText, bold,
                    New Rectangle(textLeft, 0, Width - textLeft, header.Height), fore,
                    TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            End Using
        End Sub
    End Class

    Public Class XPTaskBox
        Inherits XPHeaderBox

        Public Property Highlighted As Boolean
        Public Property Style As TaskBoxStyle
    End Class

    Public Class XPSoftBarrier
        Inherits XPHeaderBox
    End Class

    Public Class XPLetterBox
        Inherits XPHeaderBox
    End Class

    Public Class XPLinkedLabelIcon
        Inherits LinkLabel

        Public Sub New()
            AutoSize = True
        End Sub

        Public Property Icon As Icon
    End Class

End Namespace

Namespace Global.XpStyles

    Public Class Create

        ''' <summary>Writes exePath.manifest asking for common controls 6; True only when it was missing.</summary>
        Public Function WriteManifestIfMissing(ByVal exePath As String) As Boolean
            Dim manifest As String = exePath & ".manifest"
            If File.Exists(manifest) Then Return False
            File.WriteAllText(manifest,
                "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?>" & vbCrLf &
                "<assembly xmlns=""urn:schemas-microsoft-com:asm.v1"" manifestVersion=""1.0"">" & vbCrLf &
                "  <dependency><dependentAssembly><assemblyIdentity type=""win32"" name=""Microsoft.Windows.Common-Controls""" &
                " version=""6.0.0.0"" processorArchitecture=""*"" publicKeyToken=""6595b64144ccf1df"" language=""*"" />" &
                "</dependentAssembly></dependency>" & vbCrLf & "</assembly>" & vbCrLf)
            Return True
        End Function

        ''' <summary>Gives the buttons among ctrl and the controls inside parent the flat style, or the
        ''' system style that visual styles draw when flat is False.</summary>
        Public Sub SetControlsToFlatStyle(ByVal ctrl As Control, ByVal parent As Control, ByVal flat As Boolean)
            Dim style As FlatStyle = If(flat, FlatStyle.Flat, FlatStyle.System)
            If TypeOf ctrl Is ButtonBase Then CType(ctrl, ButtonBase).FlatStyle = style
            For Each child As Control In parent.Controls
                SetControlsToFlatStyle(child, child, flat)
            Next
        End Sub
    End Class

End Namespace
