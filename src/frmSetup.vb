''' <summary>
''' Lets the user edit the login user, password and language kept in the PARAMETER section of
''' Lormenia.ini in the program folder. Load fills the fields from that file. Save writes all three
''' keys back, copies the chosen index into frmMain.iSprache and closes the form.
''' </summary>
Public Class frmSetup

    Private Sub frmSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' INI_Read gives "" for a missing file or key, so on a first start these fields are simply
        ' empty.
        txtUser.Text = clsIni.INI_Read("PARAMETER", "User", clsIni.AppPath + "Lormenia.ini")
        txtPassword.Text = clsIni.INI_Read("PARAMETER", "Password", clsIni.AppPath + "Lormenia.ini")
        ' The list holds the languages in the order of frmMain.Lang2, so the index is iSprache.
        cboSprache.SelectedIndex = frmMain.iSprache

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        clsIni.INI_Write("PARAMETER", "User", txtUser.Text, clsIni.AppPath + "Lormenia.ini")
        clsIni.INI_Write("PARAMETER", "Password", txtPassword.Text, clsIni.AppPath + "Lormenia.ini")
        ' The language is stored as the list index in text form; picking Nederlands, for example,
        ' writes iSprache=5.
        clsIni.INI_Write("PARAMETER", "iSprache", CStr(cboSprache.SelectedIndex), clsIni.AppPath + "Lormenia.ini")
        ' Setting the shared field as well as the file means code that reads frmMain.iSprache sees
        ' the new index without rereading the ini.
        frmMain.iSprache = cboSprache.SelectedIndex
        Me.Close()

    End Sub
End Class
