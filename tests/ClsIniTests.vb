Imports Lormenia

''' <summary>
''' Checks clsIni against real files in the program folder. Reading must match the section and key
''' names without regard to case, and only within the named section. Writing must replace or add
''' keys while leaving every other line alone.
''' </summary>
Public Class ClsIniTests

    Private ReadOnly sFile As String = Path.Combine(FolderPath, "Test.ini")

    <Fact>
    Public Sub INI_Read_TakesKeyFromItsOwnSectionOnly_WithoutRegardToCase()
        File.WriteAllLines(sFile, {"[ABOVE]", "User=above", "[Parameter]", "password = geheim", "[BELOW]", "User=below"})

        Assert.Equal("geheim", clsIni.INI_Read("PARAMETER", "Password", sFile))
        ' User appears above and below PARAMETER but not inside it, so the result must be empty.
        Assert.Equal("", clsIni.INI_Read("PARAMETER", "User", sFile))
        Assert.Equal("", clsIni.INI_Read("PARAMETER", "User", Path.Combine(FolderPath, "Missing.ini")))
    End Sub

    <Fact>
    Public Sub INI_Write_ChangesOnlyItsSection_AddingKeyAndSectionWhereMissing()
        File.WriteAllLines(sFile, {"[ABOVE]", "User=above", "", "[PARAMETER]", "; comment", "User=old", "", "[BELOW]", "User=below"})

        clsIni.INI_Write("PARAMETER", "User", "new", sFile)
        clsIni.INI_Write("PARAMETER", "iSprache", "2", sFile)
        clsIni.INI_Write("EXTRA", "Key", "x", sFile)

        ' iSprache lands after User=new and before the blank line, because FindKey's end index
        ' counts only non-empty lines; EXTRA is appended at the end of the file.
        Assert.Equal({"[ABOVE]", "User=above", "", "[PARAMETER]", "; comment", "User=new", "iSprache=2", "", "[BELOW]", "User=below", "[EXTRA]", "Key=x"},
                     File.ReadAllLines(sFile))
    End Sub

End Class
