' At form load, reads scanned article lines and settings, writes them into a self-submitting HTML
' login form, and opens that page. Lines from SCANNED.TXT become hidden article and amount fields
' next to user name and password read from an ini file under clsIni.AppPath. The previous page is
' kept as DATA_SAV.html and the consumed input is moved to SCANNED.SAV. iSprache, read at load,
' selects the texts that Lang2 and the status branch put on the labels.
Imports System
Imports System.IO

Public Class frmMain

    ''' <summary>
    ''' Shared, so it is reachable as frmMain.iSprache; it is set from the ini at load and read by
    ''' Lang2 and the status branch.
    ''' </summary>
    Public Shared iSprache As Integer

    ''' <summary>
    ''' All processing happens once, when the form loads; any exception not caught inside is shown
    ''' in lblStatus with the prefix "Fehler: ".
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim sw As StreamWriter = Nothing

        Try

            Dim Ausgabe_Pfad As String
            Dim Input_File As String
            Dim Output_File As String
            Dim sZeile As String
            Dim sRest As String
            Dim sArt As String = "Barcode"
            Dim sAnz As String
            Dim n As Long
            Dim i As Integer
            Dim x As Integer

            Input_File = "SCANNED.TXT"
            Output_File = "DATA.html"
            Ausgabe_Pfad = clsIni.AppPath

            ' The old backup is deleted first because File.Move throws if the target file already
            ' exists.
            If File.Exists(Ausgabe_Pfad + "DATA_SAV.html") Then
                File.Delete(Ausgabe_Pfad + "DATA_SAV.html")
            End If

            If File.Exists(Ausgabe_Pfad + Output_File) Then
                File.Move(Ausgabe_Pfad + Output_File, Ausgabe_Pfad + "DATA_SAV.html")
            End If


            Dim sUser As String = clsIni.INI_Read("PARAMETER", "User", clsIni.AppPath + "Lormenia.ini")
            Dim sPassword As String = clsIni.INI_Read("PARAMETER", "Password", clsIni.AppPath + "Lormenia.ini")
            ' A non-numeric ini value makes CInt throw, which lands in the outer Catch before any
            ' page is written.
            iSprache = CInt(clsIni.INI_Read("PARAMETER", "iSprache", clsIni.AppPath + "Lormenia.ini"))

            ' Sets the success texts early; if a later step fails, the outer Catch overwrites
            ' lblStatus. Values outside 0 to 6 leave both labels unchanged.
            Lang2()

            ' The file is opened in append mode; the DATA.html at this path was kept as
            ' DATA_SAV.html above, so a new page is begun.
            sw = New StreamWriter(Ausgabe_Pfad + Output_File, True)

            sw.WriteLine("<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.1//EN"" ""http://www.w3.org/TR/xhtml11/DTD/xhtml11.dtd"">")
            sw.WriteLine("<html xmlns=""http://www.w3.org/1999/xhtml"" xml:lang=""de"">")

            sw.WriteLine("<head>")
            sw.WriteLine("<title>Lormenia eScan II</title>")
            sw.WriteLine("<meta charset=""UTF-8""/>")
            sw.WriteLine("<link rel=""stylesheet"" type=""text/css"" href=""DATA.css"" media=""all"" />")
            sw.WriteLine("</head>")

            sw.WriteLine("<body>")
            sw.WriteLine("<div id=""header"" > ")
            sw.WriteLine("<img src=""logo-hog.png"" alt=""Lormenia Group"" />")
            sw.WriteLine("</div>")

            sw.WriteLine("<h1>Lormenia eScan II</h1>")

            ' On submit, the browser posts the user name, password and every article pair to this
            ' form's action.
            sw.WriteLine("<form action=""https://www.toolshop.example/interfaces/scanner/opn2004"" method=""post"">")

            sw.WriteLine("<fieldset>")
            sw.WriteLine("<label for=""username"">User name</label>")
            ' HtmlEncode keeps quotes or angle brackets in the values from ending the attribute
            ' early.
            sw.WriteLine("<input type=""text"" name=""username"" id=""username"" value=""" + System.Net.WebUtility.HtmlEncode(sUser) + """ />")

            sw.WriteLine("<label for=""password"">Password</label>")
            sw.WriteLine("<input type=""password"" name=""password"" id=""password"" value=""" + System.Net.WebUtility.HtmlEncode(sPassword) + """ />")

            n = 1
            ' Input_File is a relative path, so it is looked up in the current working directory,
            ' not in Ausgabe_Pfad.
            If File.Exists(Input_File) Then
                'Eingabedatei öffnen 
                'Datei öffnen. 
                FileOpen(1, Input_File, OpenMode.Input)

                'Leseschleife bis Ende Datei erreicht wird. 
                Do While Not (EOF(1))

                    sZeile = LineInput(1)

                    ' Each line needs at least two commas. For example, "4001234, 3 ,x" gives i=7,
                    ' sRest="3 ,x", x=2, sArt="4001234" and sAnz="3". A line with fewer commas
                    ' makes Substring throw, which ends the page in the outer Catch.
                    i = sZeile.IndexOf(",")
                    sRest = sZeile.Substring(i + 1)
                    sRest = Trim(sRest)

                    x = sRest.IndexOf(",")

                    sArt = sZeile.Substring(0, i)
                    sArt = Trim(sArt)

                    sAnz = sRest.Substring(0, x)
                    sAnz = Trim(sAnz)

                    ' The [] names post both fields as parallel arrays, so the k-th article code
                    ' pairs with the k-th amount.
                    sw.WriteLine("<input type=""hidden"" name=""articlecode[]"" value=""" + System.Net.WebUtility.HtmlEncode(sArt) + """ />")
                    sw.WriteLine("<input type=""hidden"" name=""amount[]"" value=""" + System.Net.WebUtility.HtmlEncode(sAnz) + """ />")
                    sw.Flush()
                    ' n starts at 1, so after the loop it is one more than the number of lines
                    ' read.
                    n = n + 1
                    Console.WriteLine(n)

                Loop

                FileClose(1)

            End If

            sw.WriteLine("<input type=""hidden"" name=""campaign"" value=""escan"" />")
            sw.WriteLine("</fieldset>")

            sw.WriteLine("<fieldset>")
            sw.WriteLine("<input type=""submit"" value=""Login"" />")
            sw.WriteLine("</fieldset>")
            sw.WriteLine("</form>")

            sw.WriteLine("</body>")
            sw.WriteLine("</html>")

            sw.Close()

            ' The old temporary and backup files are cleared, then the input is moved to
            ' SCANNED.SAV. The next start therefore finds no SCANNED.TXT and writes a page without
            ' article rows.
            If File.Exists("SCANNED.TMP") Then
                File.Delete("SCANNED.TMP")
            End If
            If File.Exists("SCANNED.IDX") Then
                File.Delete("SCANNED.IDX")
            End If
            If File.Exists("SCANNED.SAV") Then
                File.Delete("SCANNED.SAV")
            End If

            If File.Exists(Input_File) Then
                File.Move(Input_File, "SCANNED.SAV")
                File.Delete(Input_File)
            End If

            Try

                ' Opens the page with the program that Windows associates with .html. If
                ' Process.Start returns Nothing, reading ProcessName throws. The inner Catch
                ' handles that: it overwrites Error.txt with the stack trace and still lets the
                ' status text be set.
                Dim myProcess As System.Diagnostics.Process = Process.Start(Ausgabe_Pfad + Output_File)
                Label1.Text = myProcess.ProcessName

            Catch ex As Exception
                System.IO.File.WriteAllText(Application.StartupPath + "\Error.txt", ex.StackTrace)
            End Try

            If iSprache = 0 Then
                lblStatus.Text = "Daten übertragen!"
            ElseIf iSprache = 1 Then
                lblStatus.Text = "Transfer complete!"
            ElseIf iSprache = 2 Then
                lblStatus.Text = "Transfert complet"
            ElseIf iSprache = 3 Then
                lblStatus.Text = "transmisión completo"
            ElseIf iSprache = 4 Then
                lblStatus.Text = "trasferimento completato"
            ElseIf iSprache = 5 Then
                lblStatus.Text = "Gegevens overdragen"
            ElseIf iSprache = 6 Then
                lblStatus.Text = "Передать данные"
            End If

        Catch ex As Exception
            lblStatus.Text = "Fehler: " + ex.Message
            ' Closes file number 1 in case the failure happened while reading. Closing the writer
            ' keeps the page written so far.
            FileClose(1)
            If sw IsNot Nothing Then sw.Close()

        End Try

    End Sub

    Private Sub btnConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfig.Click
        ' The status is saved because Lang2 overwrites lblStatus.
        Dim sStatus As String = lblStatus.Text
        frmSetup.ShowDialog()
        ' The labels are set again so that a changed iSprache takes effect at once; an error
        ' from the start stays shown.
        Lang2()
        If sStatus.StartsWith("Fehler: ") Then lblStatus.Text = sStatus

    End Sub

    ''' <summary>
    ''' Maps iSprache 0 to 6 onto the button and status texts.
    ''' </summary>
    Private Sub Lang2()
        If iSprache = 0 Then
            btnConfig.Text = "Konfiguration"
            lblStatus.Text = "Daten übertragen!"
        ElseIf iSprache = 1 Then
            btnConfig.Text = "configuration"
            lblStatus.Text = "Transfer complete!"
        ElseIf iSprache = 2 Then
            btnConfig.Text = "configuration"
            lblStatus.Text = "Transfert complet"
        ElseIf iSprache = 3 Then
            btnConfig.Text = "configuración"
            lblStatus.Text = "transmisión completo"
        ElseIf iSprache = 4 Then
            btnConfig.Text = "configurazione"
            lblStatus.Text = "trasferimento completato"
        ElseIf iSprache = 5 Then
            btnConfig.Text = "Configuratie"
            lblStatus.Text = "Gegevens overdragen"
        ElseIf iSprache = 6 Then
            btnConfig.Text = "Конфигурация"
            lblStatus.Text = "Передать данные"
        End If

    End Sub

    ''' <summary>
    ''' Empty handler; the label only shows the name of the process started at load.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
End Class
