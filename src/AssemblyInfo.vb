''' <summary>
''' The program's assembly version as text, shown in the About box.
''' </summary>
Public Class AssemblyInfo
    Public ReadOnly Property Version As String
        Get
            Return GetType(AssemblyInfo).Assembly.GetName().Version.ToString()
        End Get
    End Property
End Class
