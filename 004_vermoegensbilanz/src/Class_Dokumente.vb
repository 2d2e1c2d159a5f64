''' <summary>
''' Stores and restores document files kept as password-protected zip archives with a ".dat" suffix
''' in M_Prog.DokumentenPfad, and checks them against the document paths recorded in the database.
''' Database paths are stored without ".dat", and every lookup appends it. The shared methods add
''' one file (copy, zip, delete the plain copy), open one by unzipping it into tmpPfad, or delete
''' its archive; Dokument_kopieren_in_ZipDatei instead adds files to a single archive
''' "dokumente.dat". The instance methods query the recorded paths, either all of them or one
''' customer's, and extract or check the matching archives. Pruefen fills the shared fields Fehler,
''' sFehler, AnzFehler1, AnzFehler2 and tDateien, and Verwaiste_Dokumente_verschieben works only on
''' the tDateien left by that earlier run.
''' </summary>
Public Class Class_Dokumente
    ''' <summary>
    ''' DokumenteInDB_laden replaces this instance before each check, so Pruefen never reads the
    ''' table created here.
    ''' </summary>
    Private ot As New Class_DBTabelle("Dokumente", M_Prog.oDB.Conn)

    ''' <summary>
    ''' Filled by Pruefen with the files in the document folder that no loaded row names. It has the
    ''' columns of ot's table, but only txt_Pfaddatei is set. Verwaiste_Dokumente_verschieben reads
    ''' it.
    ''' </summary>
    Private tDateien As DataTable

    ''' <summary>
    ''' Besides the codes listed, it returns 5 when no free archive name is left, and 5 leaves
    ''' PfadDateiZiel unchanged. On success PfadDateiZiel holds the archive path without ".dat".
    ''' After an exception (code 3) it holds the exception message instead of a path.
    ''' </summary>
    Public Shared Function Dokument_kopieren_in_DokuPfad(ByVal PfadDateiUrsprung As String, ByRef PfadDateiZiel As String) As Byte
        '0: kopiert
        '1: keine Datei ausgewählt
        '2: Datei nicht kopiert (nicht vorhanden)
        '3: Kopierfehler
        '4: Zippen fehlgeschlagen
        Dim tmp As String = ""
        Dim PW As String = "<ZIP_PASSWORT>"
        Try
            ' A Nothing argument throws here and ends up in the Catch as code 3.
            If PfadDateiUrsprung.Length = 0 Then
                PfadDateiZiel = ""
                Return 1
            End If
            'Prüfen, ob Datei vorhanden.
            If Not IO.File.Exists(PfadDateiUrsprung) Then
                PfadDateiZiel = ""
                Return 2
            End If

            ' The folder is created on demand so that the Copy and the zip below have a place to
            ' write.
            If Not IO.Directory.Exists(M_Prog.DokumentenPfad) Then
                IO.Directory.CreateDirectory(M_Prog.DokumentenPfad)
            End If

            '------- hier wird die Datei gezippt --------------------------
            'Zielpfad festlegen
            tmp = System.IO.Path.Combine(DokumentenPfad, System.IO.Path.GetFileName(PfadDateiUrsprung) & ".dat")
            ' Example: "C:\x\Brief.pdf" gives "<DokumentenPfad>\Brief.pdf.dat". If that name is
            ' taken, DateiNameErstellen yields "1$§01Brief.pdf.dat", then "1$§02…", and so on. An
            ' empty result means all numbered names up to 50 are used.
            tmp = Class_Dokumente.DateiNameErstellen(tmp)
            If tmp = "" Then
                Return 5
            End If
            ' The plain copy goes to the archive path minus ".dat" (e.g. "Brief.pdf" in the
            ' document folder), overwriting any file of that name. This copy is what gets zipped,
            ' and it is deleted afterwards whether zipping succeeds or fails.
            System.IO.File.Copy(PfadDateiUrsprung, tmp.Substring(0, tmp.Length - 4), True)

            M_sevZip40.sevZipReg()
            M_sevZip40.sevZIP_SetLanguage(1) ' // Deutsch  
            M_sevZip40.sevZIP_SetCompressionRate(6) ' // Kompressionsstufe  
            M_sevZip40.sevZIP_SetTempPath(tmpPfad)
            ' The root directory is set to the document folder, which is where the plain copy
            ' lies.
            M_sevZip40.sevZIP_SetRootDir(DokumentenPfad)

            Dim lReturn As Long = M_sevZip40.sevZIP_ZipFile(tmp, tmp.Substring(0, tmp.Length - 4), PW, 0, 0)
            ' Only a positive library result counts as success; zero or a negative value takes the
            ' error branch with code 4.
            If lReturn > 0 Then
                IO.File.Delete(tmp.Substring(0, tmp.Length - 4))
            Else
                Class_Fehler.Fehler("Fehler beim Zippen des Dokumentes " & vbCrLf & tmp)
                IO.File.Delete(tmp.Substring(0, tmp.Length - 4))
                Return 4
            End If
            ' This is the full path without ".dat". Dokument_aufrufen can still use it, because
            ' Path.Combine returns the second argument unchanged when that argument is rooted.
            PfadDateiZiel = tmp.Substring(0, tmp.Length - 4)
            Return 0 'OK
        Catch ex As Exception
            PfadDateiZiel = ex.Message
            Return 3
        End Try
    End Function

    ''' <summary>
    ''' Returns pfaddatei if no file has that name; otherwise it tries numbered variants in a loop.
    ''' A plain name gets the prefix "1$§01". An already prefixed name gets its two digits raised by
    ''' one. Trace: "Brief.pdf.dat" exists → "1$§01Brief.pdf.dat" exists → "1$§02Brief.pdf.dat" is
    ''' free and returned. It returns "" once the number would exceed 50, or when the digits are not
    ''' numeric.
    ''' </summary>
    Public Shared Function DateiNameErstellen(ByVal pfaddatei As String) As String
        Dim ZwPfaddatei As String = ""
        Do While True
            If Not IO.File.Exists(pfaddatei) Then
                ZwPfaddatei = pfaddatei
                Exit Do
            End If
            If IO.File.Exists(pfaddatei) Then
                ' InStr is 1-based and yields 2 only when "$§" directly follows the first
                ' character. That is exactly where the "1$§NN" prefix written by this method puts
                ' it.
                If InStr(IO.Path.GetFileNameWithoutExtension(pfaddatei), "$§", CompareMethod.Binary) <> 2 Then
                    pfaddatei = System.IO.Path.Combine(IO.Path.GetDirectoryName(pfaddatei), "1$§01" & IO.Path.GetFileNameWithoutExtension(pfaddatei) & IO.Path.GetExtension(pfaddatei))
                Else
                    'Zweistellige Zahl ermitteln, um eins erhöhen
                    ' und den vorhandenen Text hierdurch ersetzen.
                    Dim tmp As Integer = 0
                    ' Characters 4 and 5 of the name are the two digits after "1$§".
                    Dim tmp1 As String = Mid(IO.Path.GetFileNameWithoutExtension(pfaddatei), 4, 2)
                    If IsNumeric(tmp1) Then
                        tmp = CInt(tmp1)
                        tmp = tmp + 1
                        'Max 50 Dokumente
                        If tmp > 50 Then
                            ZwPfaddatei = ""
                            Exit Do
                        Else
                            tmp1 = tmp.ToString("00")
                            ' Mid(…, 6) drops the five-character prefix "1$§NN" and keeps the rest
                            ' of the name, including ".dat". For example, "1$§07Brief.pdf.dat"
                            ' becomes "1$§08Brief.pdf.dat".
                            tmp1 = "1$§" & tmp1 & Mid(IO.Path.GetFileName(pfaddatei), 6)
                            pfaddatei = System.IO.Path.Combine(IO.Path.GetDirectoryName(pfaddatei), tmp1)
                        End If
                    Else
                        ' Kein gült. Pfad: Exit Do
                        ZwPfaddatei = ""
                        Exit Do
                    End If
                End If
            Else
                Exit Do
            End If
        Loop

        Return ZwPfaddatei
    End Function

    ''' <summary>
    ''' Pfaddatei is a stored path without ".dat", either a bare name or a full path. The archive is
    ''' checked, then unzipped into tmpPfad, and the path of the extracted file is returned. The
    ''' file is also opened on the desktop unless NichtAnzeigen is set. The result is "" when the
    ''' check fails or the unzip result is not positive.
    ''' </summary>
    Public Shared Function Dokument_aufrufen(ByVal Pfaddatei As String, ByVal NichtAnzeigen As Boolean) As String
        Dim Entzippt As Long
        Dim Passwort As String = "<ZIP_PASSWORT>"
        Dim UnPfad_Datei As String = ""
        M_sevZip40.sevZipReg()
        M_sevZip40.sevZIP_SetLanguage(1) ' // Deutsch  
        Dim ZipPfaddatei As String = System.IO.Path.Combine(DokumentenPfad, Pfaddatei & ".dat")
        Dim UnPfad As String = tmpPfad()
        Dim lindex As Long = 0
        Dim sSuchMuster As String = "*.*"
        'prüfen ob gepackte Datei aufrufen:
        If M_sevZip40.sevZIP_CheckZipFile(ZipPfaddatei, Passwort) <> 0 Then
            MessageBox.Show("Die Zip-Datei ist entweder beschädigt oder enthält keine Dateien!", _
              "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return ""
        Else
            Entzippt = M_sevZip40.sevZIP_UnzipEx(ZipPfaddatei, UnPfad, sSuchMuster, 0, Passwort, 2, lindex)
        End If

        Dim tmp As String = ""
        Try
            If Entzippt > 0 Then
                ' The extracted file is expected under the last part of Pfaddatei. This is the
                ' name of the plain copy that Dokument_kopieren_in_DokuPfad zipped.
                UnPfad_Datei = System.IO.Path.Combine(UnPfad, System.IO.Path.GetFileName(Pfaddatei))
                If Not NichtAnzeigen Then
                    Class_InternetInfo.AmDesktopOeffnen(UnPfad_Datei)
                End If
                Return UnPfad_Datei
            Else
                Class_Fehler.Fehler("Datei konnte nicht entzippt werden: " & ZipPfaddatei)
                Return ""
            End If
        Catch ex As Exception
            ' Only the code after the unzip is inside this Try; the library calls above it are not
            ' covered by it.
            MessageBox.Show(ex.Message)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Only the file name part of Datei is used, so a stored full path and a bare name address the
    ''' same archive. Returns False when the archive is missing or Delete throws.
    ''' </summary>
    Public Shared Function Dokument_Loeschen(ByVal Datei As String) As Boolean
        'Dieses Dokument wird aus dem Arbeitsbereich gelöscht:
        Dim DateinameMitPfad As String = ""
        'Pfad ohne Namen:
        DateinameMitPfad = System.IO.Path.Combine(M_Prog.DokumentenPfad, System.IO.Path.GetFileName(Datei)) & ".dat"
        If IO.File.Exists(DateinameMitPfad) = True Then
            Try
                IO.File.Delete(DateinameMitPfad)
            Catch ex As Exception
                Return False
            End Try
        Else
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Collects the customer's stored document paths with four queries and extracts each archive
    ''' into an empty folder the user picks. Files that fail are listed in one message at the end.
    ''' </summary>
    Public Sub Dokumente_im_Orig_wiederherstellen(ByVal MyIDKunde As System.Guid, ByVal KundeName As String)
        Dim strFehler As String = ""
        Dim strVerzeichnis As String = ""
        'Mitteilungstext:
        Dim strmsg As String = "Mit dieser Funktion werden die 'angehängten' Dokumente des Programmes" & vbCrLf & _
        "in einem Ordner wiederhergestellt." & vbCrLf & vbCrLf & _
        "Bitte wählen Sie hierzu einen leeren Ordner aus." & vbCrLf & _
        "Legen Sie ggf. im nächsten Dialog einen neuen Ordner an." & vbCrLf & vbCrLf & _
        "Es werden die Dokumente von " & KundeName & " wiederhergestellt."
        MessageBox.Show(strmsg, "Dokumente wiederherstellen", MessageBoxButtons.OK)

' Jump target for choosing again after a non-empty folder; the dialog repeats until an empty
' folder is chosen or the user cancels.
CR:
        Dim FolBrowserDlg As New FolderBrowserDialog
        'Startordner: Eigene Dokumente
        FolBrowserDlg.RootFolder = Environment.SpecialFolder.Personal
        If FolBrowserDlg.ShowDialog = DialogResult.OK Then
            strVerzeichnis = FolBrowserDlg.SelectedPath
            FolBrowserDlg = Nothing
        Else
            Exit Sub
        End If

        Dim di As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(strVerzeichnis)
        ' Only files count here, so a folder that holds just subfolders is accepted as empty.
        If di.GetFiles.GetLength(0) > 0 Then
            If MessageBox.Show("Das Verzeichnis ist nicht leer (" & di.GetFiles.GetLength(0).ToString & " Dateien). Bitte leeres Verzeichnis wählen!", "Dokumente wiederherstellen", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            Else
                GoTo CR
            End If
        End If
        di = Nothing

        ' A local table is used so that the field ot, which Pruefen relies on, stays untouched.
        Dim ot1 As New Class_DBTabelle("Dokumente", M_Prog.oDB.Conn)
        Dim strSQL As String
        ' txt_Res1 of VermVerb entries in categories 6 and 7 is aliased as txt_Pfaddatei, so these
        ' rows share the column that the loop below reads.
        strSQL = " SELECT txt_Res1 as txt_Pfaddatei FROM VermVerb " & _
        " WHERE ID__idKunde={Guid {" & CStr(MyIDKunde.ToString) & "}}" & _
        " AND (byt_bKategorie=6 OR byt_bKategorie=7) " & _
        " AND txt_Res1<>'' "
        ot1.DT_aus_DB_fuellen(strSQL, True)
        ' Documents on the customer's contracts, leaving out linked files and documents attached
        ' to the customer directly.
        strSQL = " SELECT Dokumente.txt_Pfaddatei FROM (Dokumente INNER JOIN Vertrag ON Dokumente.ID__Vertrag = Vertrag.ID) " & _
        " WHERE Vertrag.ID__idKunde={Guid {" & CStr(MyIDKunde.ToString) & "}}" & _
        " AND jn__Verknuepfung=false " & _
        " AND jn__anKunde=false"
        ot1.DT_aus_DB_fuellen(strSQL, False)
        ' Documents attached to the customer's VermVerb entries of categories 6 and 7.
        strSQL = " SELECT Dokumente.txt_Pfaddatei FROM (Dokumente INNER JOIN VermVerb ON Dokumente.ID__Vertrag = VermVerb.ID) " & _
        " WHERE VermVerb.ID__idKunde={Guid {" & CStr(MyIDKunde.ToString) & "}}" & _
        " AND jn__Verknuepfung=false " & _
        " AND jn__anKunde=false" & _
        " AND (vermverb.byt_bKategorie=6 OR vermverb.byt_bKategorie=7) "
        ot1.DT_aus_DB_fuellen(strSQL, True)
        ' ANGEHÄNGTE DATEIEN DES KUNDEN SELBST:
        strSQL = " SELECT Dokumente.txt_Pfaddatei FROM Dokumente " & _
        " WHERE Dokumente.ID__Vertrag={Guid {" & CStr(MyIDKunde.ToString) & "}}" & _
        " AND jn__Verknuepfung=false " & _
        " AND jn__anKunde=true"
        ' Documents attached to the customer directly carry the customer ID in ID__Vertrag and
        ' have jn__anKunde set to true.
        ot1.DT_aus_DB_fuellen(strSQL, True)

        Dim StatusAnzeige As New Form_Fortschrittsdialog
        With StatusAnzeige
            .Aufruf("Dokumente werden extrahiert")
            ' One progress step per collected row.
            .ProgressBar1.Maximum = ot1.Get_DT.Rows.Count
            .ProgressBar1.Step = 1
        End With

        For Each r1 As DataRow In ot1.Get_DT.Rows
            StatusAnzeige.ProgressBar1.PerformStep()
            StatusAnzeige.TextErgaenzen("Dokumente werden extrahiert")
            ' Linked files are excluded by every query, so each row names an archive in the
            ' document folder, found by appending ".dat".
            Dim ofi As New System.IO.FileInfo(IO.Path.Combine(M_Prog.DokumentenPfad, r1("txt_PfadDatei").ToString & ".dat"))
            If ofi.Exists Then
                If Not Dokument_extrahieren(ofi.FullName, strVerzeichnis) Then
                    strFehler = strFehler & vbCrLf & ofi.FullName & " : Fehler aufgetreten"
                End If
            Else
                strFehler = strFehler & vbCrLf & ofi.FullName & " : Datei nicht gefunden"
            End If
        Next
        StatusAnzeige.Close()
        StatusAnzeige.Dispose()
        If strFehler <> "" Then
            MessageBox.Show("" & strFehler, "Folgende Dateien konnten nicht hergestellt werden:", MessageBoxButtons.OK)
        End If

        If MessageBox.Show("Dokumente anzeigen?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            ' The folder is quoted so that paths with spaces reach Explorer as a single argument.
            Shell("explorer """ & strVerzeichnis & """", AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' Pfaddatei is the full archive path, and the archive is unzipped into ZielPfad. Returns False
    ''' when the check fails or the unzip result is zero. Unlike Dokument_aufrufen, any non-zero
    ''' result counts as success here.
    ''' </summary>
    Private Function Dokument_extrahieren(ByVal Pfaddatei As String, ByVal ZielPfad As String) As Boolean
        Dim Entzippt As Long
        Dim Passwort As String = "<ZIP_PASSWORT>"
        Dim UnPfad_Datei As String = ""
        Dim ob As Boolean = True
        M_sevZip40.sevZipReg()
        M_sevZip40.sevZIP_SetLanguage(1) ' // Deutsch  
        Dim ZipPfaddatei As String = Pfaddatei
        Class_Datei1.RemoveWriteProtection(ZipPfaddatei)
        Dim UnPfad As String = ZielPfad
        Dim lindex As Long = 0
        Dim sSuchMuster As String = "*.*"
        If M_sevZip40.sevZIP_CheckZipFile(ZipPfaddatei, Passwort) <> 0 Then
            MessageBox.Show("Die Zip-Datei ist entweder beschädigt oder enthält keine Dateien!", _
              "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            Entzippt = M_sevZip40.sevZIP_UnzipEx(ZipPfaddatei, UnPfad, sSuchMuster, 0, Passwort, 2, lindex)
        End If
        Dim tmp As String = ""
        Try
            If Entzippt = 0 Then
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
        Return ob
    End Function

    ''' <summary>
    ''' Runs Pruefen over all stored documents and returns True when no problem was found. sFehler1
    ''' receives the report text. Messages are shown only when FehlerAnzeige is set, and only then
    ''' is the user offered to move orphaned files.
    ''' </summary>
    Public Function Dokumente_Pruefen(ByVal FehlerAnzeige As Boolean, ByRef sFehler1 As String) As Boolean
        ' MyIDKunde ist hier leer, also alle Dokumente in DB werden geprüft.

        jnFehleranzeige = FehlerAnzeige
        Fehler = False
        ' The reset is needed because Pruefen writes sFehler only when it finds errors, so old
        ' text would otherwise survive a clean run.
        sFehler = ""
        Pruefen()

        If jnFehleranzeige Then
            If Not Fehler Then
                MessageBox.Show("Es konnte kein Fehler festgestellt werden.", "Prüfung Dokumente")
            Else
                Dim f As New Form_Anzeigen()
                f.Label1.Text = "Fehler im Dokumentensystem:"
                f.TextBox1.Text = sFehler
                f.ShowDialog()
                f.Dispose()
            End If

            'Verwaiste Dokumente verschieben
            If AnzFehler2 > 0 Then
                ' This step depends on the tDateien that Pruefen has just filled.
                Verwaiste_Dokumente_verschieben()
            End If
        End If
        sFehler1 = sFehler
        Return Not Fehler
    End Function

    ''' <summary>
    ''' True after Pruefen if any stored document is missing or any folder file is unknown.
    ''' </summary>
    Private Fehler As Boolean = False
    Private sFehler As String = ""
    Private jnFehleranzeige As Boolean
    ''' <summary>
    ''' AnzFehler2 counts folder files that no row names, and AnzFehler1 counts rows whose file is
    ''' missing.
    ''' </summary>
    Private AnzFehler2 As Integer = 0
    Private AnzFehler1 As Integer = 0
    ''' <summary>
    ''' Runs two passes. The first checks every loaded row for its file and marks KZ with 1 if the
    ''' file is missing or 0 if it is present. The second lists files in the document folder that
    ''' match no row and collects them in tDateien.
    ''' </summary>
    Private Sub Pruefen()
        'Dokumente prüfen:
        Dim aFehler1 As String = ""
        Dim aFehler2 As String = ""
        Dim aFehler As String = ""
        AnzFehler2 = 0 ' Anzahl Fehler Typ 2
        AnzFehler1 = 0 ' Anzahl Fehler Typ 1
        ' Mode 1 loads the rows of all customers, so the Guid passed here is not used.
        DokumenteInDB_laden(1, System.Guid.Empty)
        Try
            For Each iRow As DataRow In ot.Get_DT.Rows
                ' A null flag is treated like false: such rows are archives in the document folder
                ' plus ".dat". Linked rows hold a path that is checked as it stands.
                If IsDBNull(iRow("jn__Verknuepfung")) OrElse iRow("jn__Verknuepfung") = False Then
                    If Not IO.File.Exists(IO.Path.Combine(M_Prog.DokumentenPfad, iRow("txt_Pfaddatei").ToString + ".dat")) Then
                        AnzFehler1 = AnzFehler1 + 1
                        aFehler1 = aFehler1 + IIf(aFehler1 = "", "", vbCrLf) & IO.Path.Combine(M_Prog.DokumentenPfad, iRow("txt_Pfaddatei").ToString + ".dat") & "  (" & iRow("txt_Bezeichnung").ToString & ")"
                        iRow("KZ") = 1
                    Else
                        iRow("KZ") = 0
                    End If
                Else
                    If Not IO.File.Exists(iRow("txt_PfadDatei").ToString) Then
                        AnzFehler1 = AnzFehler1 + 1
                        aFehler1 = aFehler1 + IIf(aFehler1 = "", "", vbCrLf) & iRow("txt_PfadDatei").ToString & "  (" & iRow("txt_Bezeichnung").ToString & ")"
                        iRow("KZ") = 1
                    Else
                        iRow("KZ") = 0
                    End If
                End If
            Next
        Catch ex As Exception
            ' An exception ends the first pass early; the counts and text gathered so far are
            ' kept.
            MessageBox.Show("Fehler aufgetreten:" & ex.Message, "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        If AnzFehler1 > 0 Then
            aFehler1 = AnzFehler1.ToString & " Dokument(e) wurde(n) im Dateisystem nicht gefunden:" & vbCrLf & vbCrLf & _
            aFehler1 & vbCrLf & _
            StrDup(100, "-") & vbCrLf & vbCrLf

        End If


        'Dokumente aus dem Dokumentenverzeichnis, die nicht in der
        'Datenbank gefunden werden:
        tDateien = ot.Get_DT.Clone
        ' Clone copies only the columns, so the table starts empty.
        tDateien.Rows.Clear()
        Dim found As Boolean = False
        Dim di As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(M_Prog.DokumentenPfad)
        If di.Exists Then
            ' GetFiles lists only the top level of the folder, so subfolders are not checked.
            Dim fia As System.IO.FileInfo() = di.GetFiles
            For i As Integer = 0 To fia.Length - 1
                Dim dateiinfo As System.IO.FileInfo = fia(i)
                found = False
                For Each r As DataRow In ot.Get_DT.Rows
                    ' A file is known only if some stored path plus ".dat" equals its name
                    ' exactly. For example, a row "1$§01Brief.pdf" matches the file
                    ' "1$§01Brief.pdf.dat". Each file is compared against every row.
                    If r("txt_Pfaddatei") + ".dat" = dateiinfo.Name Then
                        found = True
                        Exit For
                    End If
                Next
                'Datei nicht gefunden: in Liste aufnehmen:
                If found = False Then
                    aFehler2 = aFehler2 & IIf(aFehler2 = "", "", vbCrLf) & dateiinfo.Name

                    'In die Datatable tDateien eintragen
                    AnzFehler2 = AnzFehler2 + 1
                    ' Only the file name is stored, including its extension.
                    Dim r2 As DataRow = tDateien.NewRow
                    r2("txt_Pfaddatei") = dateiinfo.Name
                    tDateien.Rows.Add(r2)
                End If
            Next
            If AnzFehler2 > 0 Then
                aFehler2 = "Folgende " & AnzFehler2.ToString & " Dokumente sind vorhanden, aber nicht (mehr) mit dem Programm verknüpft:" & vbCrLf & vbCrLf & aFehler2
            End If
        End If
        ' Fehler and sFehler are set here, also when the document folder does not exist.
        If (AnzFehler1 > 0) OrElse (AnzFehler2 > 0) Then
            Fehler = True
            sFehler = aFehler1 & aFehler2
        Else
            Fehler = False
        End If
    End Sub

    ''' <summary>
    ''' Works on the tDateien of the last Pruefen run. ".dat" archives are extracted into a chosen
    ''' empty folder, and each archive is deleted only after a successful extraction. Other files
    ''' are moved there. Explorer and a warning are shown afterwards even when errors occurred.
    ''' </summary>
    Private Sub Verwaiste_Dokumente_verschieben()
        'Hier in einem Ordner verwaiste Dokumente und Bilder verschieben:
        Dim strVerzeichnis As String = ""
        Dim strmsg As String = "Mit dieser Funktion werden die 'verwaisten' Dateien" & vbCrLf & _
        "in einem Ordner verschoben und ggf. wiederhergestellt." & vbCrLf & vbCrLf & _
        "Bitte wählen Sie hierzu einen leeren Ordner aus." & vbCrLf & _
        "Legen Sie ggf. im nächsten Dialog einen neuen Ordner an." & vbCrLf & vbCrLf
        MessageBox.Show(strmsg, "Verwaiste Dokumente wiederherstellen", MessageBoxButtons.OK)

' Same folder loop as in Dokumente_im_Orig_wiederherstellen: the dialog repeats until an empty
' folder is chosen or the user cancels.
WE:
        Dim FolBrowserDlg As New FolderBrowserDialog
        'Startordner: Eigene Dokumente
        FolBrowserDlg.RootFolder = Environment.SpecialFolder.Personal
        If FolBrowserDlg.ShowDialog = DialogResult.OK Then
            strVerzeichnis = FolBrowserDlg.SelectedPath
            FolBrowserDlg = Nothing
        Else
            Exit Sub
        End If

        Dim di As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(strVerzeichnis)
        If di.GetFiles.GetLength(0) > 0 Then
            If MessageBox.Show("Das Verzeichnis ist nicht leer (" & di.GetFiles.GetLength(0).ToString & " Dateien). Bitte leeres Verzeichnis wählen!", "Dokumente wiederherstellen", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            Else
                GoTo WE
            End If
        End If
        di = Nothing

        Dim StatusAnzeige As New Form_Fortschrittsdialog
        With StatusAnzeige
            .Aufruf("Dokumente werden verschoben und extrahiert")
            .ProgressBar1.Maximum = tDateien.Rows.Count
            .ProgressBar1.Step = 1
        End With

        Dim str1 As String = ""
        Dim strErrvm As String = ""
        For Each r1 As DataRow In tDateien.Rows
            StatusAnzeige.ProgressBar1.PerformStep()
            StatusAnzeige.TextErgaenzen("Dokumente werden verschoben")
            ' tDateien holds file names with their extension, so no ".dat" is appended here.
            Dim ofi As New System.IO.FileInfo(IO.Path.Combine(M_Prog.DokumentenPfad, r1("txt_PfadDatei").ToString))
            If ofi.Exists Then
                If ofi.Extension = ".dat" Then
                    If Not Dokument_extrahieren(ofi.FullName, strVerzeichnis) Then
                        strErrvm = strErrvm & vbCrLf & ofi.FullName & " : Fehler aufgetreten"
                    Else
                        str1 = str1 & vbCrLf & System.IO.Path.GetFileNameWithoutExtension(ofi.Name)
                        ' str1 collects the names without ".dat", which is how the extracted files
                        ' are named.
                        ofi.Delete()
                    End If
                Else
                    Try
                        System.IO.File.Move(ofi.FullName, System.IO.Path.Combine(strVerzeichnis, ofi.Name))
                        ' After Move the source no longer exists, and FileInfo.Delete does nothing
                        ' for a missing file.
                        ofi.Delete()
                        str1 = str1 & vbCrLf & ofi.Name
                    Catch ex As Exception
                        strErrvm = strErrvm & vbCrLf & ofi.FullName & " : Fehler aufgetreten"
                    End Try
                End If
            Else
                strErrvm = strErrvm & vbCrLf & ofi.FullName & " : Datei nicht gefunden"
            End If
        Next
        StatusAnzeige.Close()
        StatusAnzeige.Dispose()
        If strErrvm <> "" Then
            MessageBox.Show("" & strErrvm, "Folgende verwaiste Dateien konnten nicht verschoben werden:", MessageBoxButtons.OK)

            ' Failures are both shown and written to the error file.
            Class_Fehler.SchreibeInFehlerdatei("Folgende verwaiste Dateien konnten nicht verschoben werden:" + vbCrLf + strErrvm)
        End If
        Shell("explorer """ & strVerzeichnis & """", AppWinStyle.NormalFocus)
        Dim str As String = "In das geöffnete Verzeichnis " & strVerzeichnis & " wurden die verwaisten Dokumente verschoben und wiederhergestellt." & vbCrLf & "Bitte prüfen Sie, ob Sie diese nochmals in das Programm aufnehmen müssen oder anderweitig noch benötigen." & vbCrLf & "Diese Dateien werden ab sofort nicht mehr durch das Programm verwaltet."

        MessageBox.Show(str, "ACHTUNG", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ' The warning and the list of moved names are logged together.
        Class_Fehler.SchreibeInFehlerdatei(str + vbCrLf + str1)
    End Sub

    ''' <summary>
    ''' alle1_Kunde2 = 2 limits the four queries to MyIDKunde; any other value loads the rows of all
    ''' customers. In every query the path column is named txt_Pfaddatei, which is the name Pruefen
    ''' reads.
    ''' </summary>
    Private Sub DokumenteInDB_laden(ByVal alle1_Kunde2 As Byte, ByVal MyIDKunde As System.Guid)
        'alle1_Kunde2: Alle Einträge = 1, 
        'Kunde=2
        Dim strSQL As String = ""
        ' A new table object replaces the previous one before the fills.
        ot = New Class_DBTabelle("Dokumente", M_Prog.oDB.Conn)
        If alle1_Kunde2 = 2 Then
            ' The customer query adds a constant FALSE flag and txt_Bezeichnung. The all-customers
            ' query returns only the path column, and Pruefen's IsDBNull check handles the missing
            ' flag.
            strSQL = " SELECT txt_Res1 as txt_Pfaddatei, FALSE as jn__Verknuepfung, txt_Bezeichnung FROM VermVerb " & _
            " WHERE ID__idKunde={Guid {" & CStr(MyIDKunde.ToString) & "}}" & _
            " AND (byt_bKategorie=6 OR byt_bKategorie=7) " & _
            " AND txt_Res1<>'' "
        Else
            strSQL = " SELECT txt_Res1 as txt_Pfaddatei FROM VermVerb " & _
            " WHERE (byt_bKategorie=6 OR byt_bKategorie=7) " & _
            " AND txt_Res1<>'' "
        End If

        ot.DT_aus_DB_fuellen(strSQL, True)

        If alle1_Kunde2 = 2 Then
            strSQL = " SELECT Dokumente.txt_Pfaddatei, Dokumente.jn__Verknuepfung, Dokumente.txt_Bezeichnung FROM (Dokumente INNER JOIN Vertrag ON Dokumente.ID__Vertrag = Vertrag.ID) " & _
            " WHERE Vertrag.ID__idKunde={Guid {" & CStr(MyIDKunde.ToString) & "}}" & _
            " AND jn__Verknuepfung=false " & _
            " AND jn__anKunde=false"
            ot.DT_aus_DB_fuellen(strSQL, False)
        Else
            strSQL = " SELECT Dokumente.txt_Pfaddatei, Dokumente.jn__Verknuepfung, Dokumente.txt_Bezeichnung FROM (Dokumente INNER JOIN Vertrag ON Dokumente.ID__Vertrag = Vertrag.ID) " & _
               " WHERE jn__Verknuepfung=false " & _
               " AND jn__anKunde=false"
            ot.DT_aus_DB_fuellen(strSQL, False)
        End If


        If alle1_Kunde2 = 2 Then
            strSQL = " SELECT Dokumente.txt_Pfaddatei, Dokumente.jn__Verknuepfung, Dokumente.txt_Bezeichnung FROM (Dokumente INNER JOIN VermVerb ON Dokumente.ID__Vertrag = VermVerb.ID) " & _
       " WHERE VermVerb.ID__idKunde={Guid {" & CStr(MyIDKunde.ToString) & "}}" & _
       " AND jn__Verknuepfung=false " & _
       " AND jn__anKunde=false AND (byt_bKategorie=6 OR byt_bKategorie=7)"
            ot.DT_aus_DB_fuellen(strSQL, True)
        Else
            strSQL = " SELECT Dokumente.txt_Pfaddatei, Dokumente.jn__Verknuepfung, Dokumente.txt_Bezeichnung FROM (Dokumente INNER JOIN VermVerb ON Dokumente.ID__Vertrag = VermVerb.ID) " & _
    " WHERE jn__Verknuepfung=false " & _
    " AND jn__anKunde=false AND (byt_bKategorie=6 OR byt_bKategorie=7)"
            ot.DT_aus_DB_fuellen(strSQL, True)
        End If


        ' ANGEHÄNGTE DATEIEN DES KUNDEN SELBST:

        If alle1_Kunde2 = 2 Then
            ' Documents attached to the customer directly are keyed by the customer ID in
            ' ID__Vertrag.
            strSQL = " SELECT txt_Pfaddatei, jn__Verknuepfung, txt_Bezeichnung FROM Dokumente " & _
            " WHERE Dokumente.ID__Vertrag={Guid {" & CStr(MyIDKunde.ToString) & "}}" & _
            " AND jn__Verknuepfung=false " & _
            " AND jn__anKunde=true"
        Else
            strSQL = " SELECT  txt_Pfaddatei, jn__Verknuepfung, txt_Bezeichnung FROM Dokumente " & _
                    " WHERE jn__Verknuepfung=false " & _
                    " AND jn__anKunde=true"
        End If

        ot.DT_aus_DB_fuellen(strSQL, True)
        Try
            ' KZ is added once per table; Pruefen writes its missing or present marker there. The
            ' Contains check avoids adding a duplicate column, and any failure here is swallowed.
            If Not ot.Get_DT.Columns.Contains("KZ") Then
                ot.Get_DT.Columns.Add("KZ", GetType(Byte))
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds one file to the shared archive "dokumente.dat" in the document folder, which uses its
    ''' own password. Besides the listed codes it returns 4 for an invalid archive, 5 after 21
    ''' failed add attempts, 6 on an exception and 9 for files over 5,000,000 bytes. PfadDateiZiel
    ''' receives the full temporary path when a new archive is created, but only the file name when
    ''' the file is added to an existing one.
    ''' </summary>
    Public Shared Function Dokument_kopieren_in_ZipDatei(ByVal PfadDateiUrsprung As String, ByRef PfadDateiZiel As String) As Byte
        '0: kopiert
        '1: keine Datei ausgewählt
        '2: Datei nicht kopiert (nicht vorhanden)
        '3: Kopierfehler
        Dim PW As String = "<ZIP_PASSWORT_ARCHIV>"
        Dim ZipDatei As String = System.IO.Path.Combine(M_Prog.DokumentenPfad, "dokumente.dat")
        Dim str2 As String = ""
        Try
            If PfadDateiUrsprung.Length = 0 Then
                PfadDateiZiel = ""
                Return 1
            End If

            'Prüfen, ob Datei vorhanden.
            If Not IO.File.Exists(PfadDateiUrsprung) Then
                PfadDateiZiel = ""
                Return 2
            End If
            Dim oFi As New System.IO.FileInfo(PfadDateiUrsprung)
            'ACHTUNG: MAXIMALE DATEIGRÖSSE Zip-Datei etwa 5MB!!!!!!
            If oFi.Length > 5000000 Then
                MessageBox.Show("Die Datei ist grösser als 5 MB. " & vbCrLf & "Die Datei wird nicht gespeichert.", "Datei zu groß", MessageBoxButtons.OK)
                PfadDateiZiel = ""
                Return 9
            End If
            If Not IO.Directory.Exists(M_Prog.DokumentenPfad) Then
                IO.Directory.CreateDirectory(M_Prog.DokumentenPfad)
            End If

            M_sevZip40.sevZipReg()
            M_sevZip40.sevZIP_SetLanguage(1) ' // Deutsch
            M_sevZip40.sevZIP_SetCompressionRate(6) ' // Kompressionsstufe
            M_sevZip40.sevZIP_SetRootDir(tmpPfad)
            M_sevZip40.sevZIP_SetTempPath(tmpPfad)

            ' A copy in tmpPfad is what gets zipped, since the root directory is set to tmpPfad.
            str2 = IO.Path.Combine(tmpPfad, IO.Path.GetFileName(PfadDateiUrsprung))
            System.IO.File.Copy(PfadDateiUrsprung, str2, True)

            ' The code treats a result of 2 as "archive does not exist yet" and creates it. A
            ' result of 3 is treated as an invalid archive, and any other value leads to adding
            ' the file.
            Dim lr As Integer = M_sevZip40.sevZIP_CheckZipFile(ZipDatei, PW)
            If lr = 2 Then ' Ziel existiert nicht.
                lr = M_sevZip40.sevZIP_ZipFile(ZipDatei, str2, PW, 0, 0)
                IO.File.Delete(str2)
                If lr = 0 Then
                    PfadDateiZiel = ""
                    Return 3
                Else
                    PfadDateiZiel = str2
                    Return 0
                End If
            ElseIf lr = 3 Then
                Class_Fehler.Fehler("Zip-Datei für Dokumente ist ungültiges Zip-File: " + ZipDatei)
                Return 4
            Else
                ' Datei hinzufügen.
                Dim lr1 As Integer
                Dim iZ As Long = 0
                Dim str3 As String = ""
                Do While True
                    ' A positive result means the file was added; the temporary copy is then
                    ' deleted and its name returned.
                    lr1 = M_sevZip40.sevZIP_ZipAddFileEx(ZipDatei, str2, PW, 3, 0)
                    If lr1 > 0 Then ' Kopiert
                        PfadDateiZiel = System.IO.Path.GetFileName(str2)
                        IO.File.Delete(str2)
                        Return 0
                    End If
                    str3 = str2
                    iZ = iZ + 1
                    ' With up to 20 renames there are 21 attempts in total before code 5 is
                    ' returned.
                    If iZ > 20 Then
                        PfadDateiZiel = ""
                        IO.File.Delete(str2)
                        Return 5
                    End If
                    ' Each retry appends "1" before the extension: "Brief.pdf" becomes
                    ' "Brief1.pdf", then "Brief11.pdf".
                    str2 = System.IO.Path.GetDirectoryName(str2) & System.IO.Path.DirectorySeparatorChar & System.IO.Path.GetFileNameWithoutExtension(str2) & "1" & _
                        System.IO.Path.GetExtension(str2)

                    ' If the new name already exists in tmpPfad, Move throws and the method ends
                    ' in the Catch with code 6.
                    System.IO.File.Move(str3, str2)
                Loop
            End If
        Catch ex As Exception

            ' Every exception is reported through Class_Fehler and returned as code 6 with an
            ' empty target.
            Class_Fehler.Fehler(ex, "Fehler bei Aufnahme eines Dokuments")
            PfadDateiZiel = ""
            Return 6
        End Try
    End Function

End Class
