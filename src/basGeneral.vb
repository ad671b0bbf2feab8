Public Module basGeneral
    ''' <summary>
    ''' The text trimmed and in lower case, so that comparisons ignore case and outer spaces.
    ''' </summary>
    Public Function I(s As String) As String
        Return LCase(Trim(s))
    End Function

    ''' <summary>
    ''' Replaces every occurrence of find, whatever its case.
    ''' </summary>
    Public Function ReplaceAnyCase(s As String, find As String, replacement As String) As String
        Return Replace(s, find, replacement, 1, -1, CompareMethod.Text)
    End Function

    Public Function Last_Char(s As String) As String
        Return Right(s, 1)
    End Function

    ''' <summary>
    ''' Returns the whole text of the file, or "" when it cannot be read; the reason is left in
    ''' errInfo.
    ''' </summary>
    Public Function GetFileContents(fileName As String, ByRef errInfo As String) As String
        Try
            Return IO.File.ReadAllText(fileName)
        Catch ex As Exception
            errInfo = ex.Message
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' The part of the path after its last backslash.
    ''' </summary>
    Public Function Filename_Only(path As String) As String
        Return Mid(path, InStrRev(path, "\") + 1)
    End Function
End Module
