' Stand-in for the browser control AxSHDocVw.AxWebBrowser (Internet Explorer's ActiveX control),
' which needs COM and a browser engine. It shows the text of the file it is sent to and keeps that
' address, so that the page shown can be seen and read back.
Imports System.ComponentModel
Imports System.IO

Namespace Global.AxSHDocVw

    Public Class AxWebBrowser
        Inherits TextBox
        Implements ISupportInitialize

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            ScrollBars = ScrollBars.Vertical
        End Sub

        Public Property ContainingControl As ContainerControl
        Public Property OcxState As AxHost.State
        Public ReadOnly Property LocationURL As String

        ''' <summary>Shows the file's text, or the address itself where no file lies.</summary>
        Public Sub Navigate(ByVal url As String)
            _LocationURL = url
            Text = If(File.Exists(url), File.ReadAllText(url), url)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
