''' <summary>
''' Reads and writes the program's settings in Lormenia.ini: "[Section]" headers and
''' "Key=Value" lines, with section and key names matched without regard to case.
''' </summary>
Public Class clsIni

    ''' <summary>
    ''' The folder of Lormenia.exe, ending with a separator so that a file name can be appended.
    ''' </summary>
    Public Shared ReadOnly Property AppPath() As String
        Get
            Return My.Application.Info.DirectoryPath + Path.DirectorySeparatorChar
        End Get
    End Property

    ''' <summary>
    ''' Returns the value of the key in the section, or "" for a missing file, section or key.
    ''' </summary>
    Public Shared Function INI_Read(ByVal sSection As String, ByVal sKey As String, ByVal sFile As String) As String
        If Not File.Exists(sFile) Then
            Return ""
        End If

        Dim sLines As String() = File.ReadAllLines(sFile)
        Dim n As Integer = FindKey(sLines, sSection, sKey, 0)
        If n < 0 Then
            Return ""
        End If
        Return sLines(n).Substring(sLines(n).IndexOf("=") + 1).Trim()

    End Function

    ''' <summary>
    ''' Sets the key in the section to the value. The key's line is replaced, or the key is added
    ''' at the end of the section, and the section (and the file) where missing. Every other line
    ''' stays as it was.
    ''' </summary>
    Public Shared Sub INI_Write(ByVal sSection As String, ByVal sKey As String, ByVal sValue As String, ByVal sFile As String)
        Dim sLines As New List(Of String)
        If File.Exists(sFile) Then
            sLines.AddRange(File.ReadAllLines(sFile))
        End If

        Dim iEnd As Integer
        Dim n As Integer = FindKey(sLines, sSection, sKey, iEnd)
        If n >= 0 Then
            sLines(n) = sKey + "=" + sValue
        Else
            If iEnd < 0 Then
                sLines.Add("[" + sSection + "]")
                iEnd = sLines.Count
            End If
            sLines.Insert(iEnd, sKey + "=" + sValue)
        End If

        File.WriteAllLines(sFile, sLines)

    End Sub

    ''' <summary>
    ''' Returns the index of the key's line within the section, or -1. iEnd is set to the index
    ''' after the section's last non-empty line, or -1 where the section is missing.
    ''' </summary>
    Private Shared Function FindKey(ByVal sLines As IList(Of String), ByVal sSection As String, ByVal sKey As String, ByRef iEnd As Integer) As Integer
        Dim sCurrent As String = Nothing
        iEnd = -1

        For n As Integer = 0 To sLines.Count - 1
            Dim sLine As String = Trim(sLines(n))
            If sLine.StartsWith("[") AndAlso sLine.EndsWith("]") Then
                sCurrent = sLine.Substring(1, sLine.Length - 2).Trim()
                If String.Equals(sCurrent, sSection, StringComparison.OrdinalIgnoreCase) Then
                    iEnd = n + 1
                End If
            ElseIf sLine <> "" AndAlso String.Equals(sCurrent, sSection, StringComparison.OrdinalIgnoreCase) Then
                iEnd = n + 1
                Dim i As Integer = sLine.IndexOf("=")
                If i > 0 AndAlso String.Equals(sLine.Substring(0, i).Trim(), sKey, StringComparison.OrdinalIgnoreCase) Then
                    Return n
                End If
            End If
        Next
        Return -1

    End Function

End Class
