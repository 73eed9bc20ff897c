Imports Lormenia

''' <summary>
''' Starts frmMain, whose load runs the transfer, and then checks what it leaves behind. DATA.html
''' must be a login page built from Lormenia.ini and SCANNED.TXT. The previous DATA.html and the
''' scan file must be kept as .SAV copies, and SCANNED.TXT must be removed. The status text must
''' come out in the configured language.
''' </summary>
Public Class ScanTransferTests

    <Fact>
    Public Sub Transfer_WritesLoginPage_KeepsOldFiles_AndReportsInConfiguredLanguage()
        Prepare("[PARAMETER]" + vbCrLf + "User=Jo ""Max"" & Co" + vbCrLf + "Password=geheim" + vbCrLf + "iSprache=1" + vbCrLf,
                "4001234, 5 ,x" + vbCrLf + "4009999,12," + vbCrLf)
        File.WriteAllText("DATA.html", "old page")

        Using f As frmMain = StartMain()
            Dim sPage As String = File.ReadAllText("DATA.html")
            ' The quotes and the ampersand in the configured user name must appear as HTML
            ' entities inside the attribute.
            Assert.Contains("name=""username"" id=""username"" value=""Jo &quot;Max&quot; &amp; Co""", sPage)
            Dim iPos As Integer = 0
            For Each sField As String In {"articlecode[]"" value=""4001234""", "amount[]"" value=""5""",
                                          "articlecode[]"" value=""4009999""", "amount[]"" value=""12""",
                                          "campaign"" value=""escan"""}
                ' Each search starts at the previous hit, so the fields must appear in this order:
                ' the article and amount of each scan line, then the campaign.
                iPos = sPage.IndexOf(sField, iPos)
                Assert.True(iPos > 0, sField)
            Next
            Assert.Equal("old page", File.ReadAllText("DATA_SAV.html"))
            ' The saved copy must match the scan exactly, spaces and the third field included.
            Assert.Equal("4001234, 5 ,x" + vbCrLf + "4009999,12," + vbCrLf, File.ReadAllText("SCANNED.SAV"))
            Assert.False(File.Exists("SCANNED.TXT"))
            Assert.Equal("Transfer complete!", Text(f, "lblStatus"))
            Assert.Equal("configuration", Text(f, "btnConfig"))
        End Using
    End Sub

    <Fact>
    Public Sub Transfer_WithoutScanFile_WritesWholeLoginPage()
        Prepare("[PARAMETER]" + vbCrLf + "User=jo" + vbCrLf + "iSprache=0" + vbCrLf, Nothing)

        Using f As frmMain = StartMain()
            ' Even with no scan file, the page must be written in full, up to the closing html
            ' tag.
            Assert.EndsWith("</html>" + Environment.NewLine, File.ReadAllText("DATA.html"))
        End Using
    End Sub

    <Theory>
    <InlineData("iSprache=1", "4001234, 5" + vbCrLf)>
    <InlineData("", "4001234, 5 ,x" + vbCrLf)>
    Public Sub Transfer_ReportsError_ForScanLineWithOneComma_OrIniWithoutLanguage(ByVal sLanguage As String, ByVal sScan As String)
        ' The first case has a scan line with only one comma. The second leaves out the iSprache
        ' line. Either way the status must start with "Fehler: ".
        Prepare("[PARAMETER]" + vbCrLf + "User=jo" + vbCrLf + sLanguage + vbCrLf, sScan)

        Using f As frmMain = StartMain()
            Assert.StartsWith("Fehler: ", Text(f, "lblStatus"))
        End Using
    End Sub

End Class
