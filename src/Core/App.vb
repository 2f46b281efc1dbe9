Namespace Core

    ''' <summary>
    ''' The program's folders and its connection to the company's database.
    ''' </summary>
    Public NotInheritable Class App

        Public Enum FolderType
            TEMPLATES
            Шаблоны
        End Enum

        Public Shared ReadOnly Property Path As String
            Get
                Return AppDomain.CurrentDomain.BaseDirectory
            End Get
        End Property

        ''' <summary>
        ''' A folder given as the user sees it (".\Импорт", "Setting" or a full path), made when it
        ''' is absent; relative names are taken from the program's folder.
        ''' </summary>
        Public Shared Function Folder(ByVal Name As String) As String
            Name = Name.Replace("\"c, IO.Path.DirectorySeparatorChar)
            If Name.StartsWith("." & IO.Path.DirectorySeparatorChar) Then Name = Name.Substring(2)
            Dim FullName As String = IO.Path.Combine(Path, Name)
            If Not IO.Directory.Exists(FullName) Then IO.Directory.CreateDirectory(FullName)
            Return FullName
        End Function

        ''' <summary>
        ''' The full name of a file in one of the program's folders; Exists tells whether it is there.
        ''' </summary>
        Public Shared Function FileName(ByVal Type As FolderType, ByVal Name As String, Optional ByRef Exists As Boolean = False) As String
            Dim FullName As String = IO.Path.Combine(Folder("Шаблоны"), Name)
            Exists = IO.File.Exists(FullName)
            Return FullName
        End Function

        Public Shared Function ConnectionString(Optional ByVal ConnectionID As Integer = -1) As String
            Return INIT.ConnectionString(ConnectionID).ConnectionString
        End Function

    End Class

End Namespace
