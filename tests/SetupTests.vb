Imports Lormenia

''' <summary>
''' Walks the settings round trip: frmSetup shows the values from the ini, saves the edited ones,
''' and the next start of frmMain uses the new user and language.
''' </summary>
Public Class SetupTests

    <Fact>
    Public Sub Setup_SavesSettings_AndTheNextTransferUsesThem()
        Prepare("; Lormenia eScan II" + vbCrLf + "[PARAMETER]" + vbCrLf + "User=jo" + vbCrLf + "Password=alt" + vbCrLf + "iSprache=0" + vbCrLf,
                "4001234, 5 ,x" + vbCrLf)
        ' The shared field would otherwise keep a value left over from an earlier test in the same
        ' process.
        frmMain.iSprache = 0

        Using f As New frmSetup()
            f.Show()
            Assert.Equal("jo", Text(f, "txtUser"))
            f.Controls.Find("txtUser", True)(0).Text = "anna"
            f.Controls.Find("txtPassword", True)(0).Text = "neu"
            ' Nederlands sits at list index 5, which is the value expected in the file below.
            CType(f.Controls.Find("cboSprache", True)(0), ComboBox).SelectedItem = "Nederlands"
            CType(f.Controls.Find("btnSave", True)(0), Button).PerformClick()
        End Using

        ' The leading comment line and the key order survive because INI_Write replaces each key's
        ' line where it stands.
        Assert.Equal({"; Lormenia eScan II", "[PARAMETER]", "User=anna", "Password=neu", "iSprache=5"},
                     File.ReadAllLines("Lormenia.ini"))
        Assert.Equal(5, frmMain.iSprache)
        Using f As frmMain = StartMain()
            Assert.Contains("id=""username"" value=""anna""", File.ReadAllText("DATA.html"))
            ' The status text must now be in Dutch.
            Assert.Equal("Gegevens overdragen", Text(f, "lblStatus"))
        End Using
    End Sub

End Class
