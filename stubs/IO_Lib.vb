' Stand-in for the maker's helper library IO_Lib (jCTL102): only the members the program calls.
Namespace IO_Lib
    Public Module jCTL102

        ''' <summary>Settings class of the helper library; the program declares one and reads nothing.</summary>
        Public Class GeneralSettings
        End Class

        ''' <summary>The program's folder, ending in a separator.</summary>
        Public ReadOnly Property jAppPath() As String
            Get
                Return AddBackSlash(AppDomain.CurrentDomain.BaseDirectory)
            End Get
        End Property

        Public Function AddBackSlash(ByVal path As String) As String
            If path Is Nothing Then path = ""
            If path.EndsWith(IO.Path.DirectorySeparatorChar) Then Return path
            Return path & IO.Path.DirectorySeparatorChar
        End Function

        Public Sub ErrorHandle(ByVal title As String, ByVal message As String, ByVal stack As String)
            Diagnostics.Trace.WriteLine(title & ": " & message & vbCrLf & stack)
            MessageBox.Show(message, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

    End Module
End Namespace
