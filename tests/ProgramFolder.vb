''' <summary>
''' The folder of Lormenia.exe, where the program reads and writes its files. Each test starts
''' there with the program's files removed.
''' </summary>
Module ProgramFolder

    Public ReadOnly FolderPath As String = Path.GetDirectoryName(GetType(Lormenia.frmMain).Assembly.Location)

    ''' <summary>Writes Lormenia.ini and SCANNED.TXT where they are given.</summary>
    Public Sub Prepare(ByVal sIni As String, ByVal sScan As String)
        Directory.SetCurrentDirectory(FolderPath)
        For Each sName As String In {"DATA.html", "DATA_SAV.html", "SCANNED.TXT", "SCANNED.SAV"}
            File.Delete(sName)
        Next
        If sIni IsNot Nothing Then
            File.WriteAllText("Lormenia.ini", sIni)
        End If
        If sScan IsNot Nothing Then
            File.WriteAllText("SCANNED.TXT", sScan)
        End If
    End Sub

    ''' <summary>Starts frmMain as the program does and returns it, loaded.</summary>
    Public Function StartMain() As Lormenia.frmMain
        Dim f As New Lormenia.frmMain()
        f.Show()
        Return f
    End Function

    Public Function Text(ByVal f As Form, ByVal sControl As String) As String
        Return f.Controls.Find(sControl, True)(0).Text
    End Function

End Module
