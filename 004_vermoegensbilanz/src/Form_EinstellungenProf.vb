' Edits the company details, header and footer texts, logo file, logo position and size, and
' line-length settings kept in rows 51 to 71 of the Daten table. Load reads those rows into the
' controls' Tag values and then calls oform.TagToSTE once. The OK and test-report buttons call
' oform.STEtoTag, run Validierung, and only then write every Tag back with one UPDATE per row. The
' logo image itself is kept outside the table as logo.bld in the database folder. Choosing a new
' logo also writes its pixel width and height to rows 67 and 68 straight away, without waiting for
' OK.
Imports System.IO
Imports DevExpress.Utils


Public Class Form_EinstellungenProf
    Inherits System.Windows.Forms.Form

    ' One hint tooltip for the whole form, made on first use and released with components.
    Private ttHinweis As ToolTip

#Region "Variablendeklaration"
    ''' <summary>
    ''' Passed this form. Used to move values between the controls and their Tag properties in both
    ''' directions.
    ''' </summary>
    Private oform As New Class_Fenster(Me)
#End Region

#Region "neu zeichnen"
    Private Sub Form_EinstellungenProf_Load(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles MyBase.Load
        ' Keeps the row 69 flag until after the loop, so chk_UebersichtLogo is set only once the
        ' oform call has run.
        Dim b As Boolean = False
        Dim o_tabelle As New Class_DBTabelleZumAnzeigen("Daten", oDB.Conn)
        ' Both bounds of int_lfdNr are applied in SQL, so only rows 51 to 71 come back, in
        ' ascending order.
        o_tabelle.DT_aus_DB_fuellen("Select * From Daten WHERE int_lfdNr>50 AND int_lfdNr<=71 ORDER BY int_lfdNr")
        For Each Zeile As DataRow In o_tabelle.Get_DT.Rows
            ' Each known row number fills one field. Text rows go from txt_text into a control's
            ' Tag, and flags and numbers go from lon_zahl into a CheckBox or a Tag. A row number
            ' with no Case is skipped without any error.
            Select Case Zeile.Item("int_lfdNr")
                Case 51
                    txt_Firma.Tag = AusDB(Zeile.Item("txt_text"), 5)
                    CheckBox1.Checked = AusDB(Zeile.Item("lon_zahl"), 3)
                Case 52
                    txt_Zusatz1.Tag = AusDB(Zeile.Item("txt_text"), 5)
                    CheckBox2.Checked = AusDB(Zeile.Item("lon_zahl"), 3)
                Case 53
                    txt_Zusatz2.Tag = AusDB(Zeile.Item("txt_text"), 5)
                    CheckBox3.Checked = AusDB(Zeile.Item("lon_zahl"), 3)
                Case 54
                    txt_Strasse.Tag = AusDB(Zeile.Item("txt_text"), 5)
                    CheckBox4.Checked = AusDB(Zeile.Item("lon_zahl"), 3)
                Case 55
                    txt_PLZOrt.Tag = AusDB(Zeile.Item("txt_text"), 5)
                    CheckBox5.Checked = AusDB(Zeile.Item("lon_zahl"), 3)
                Case 56
                    txt_Telefon.Tag = AusDB(Zeile.Item("txt_text"), 5)
                    CheckBox6.Checked = AusDB(Zeile.Item("lon_zahl"), 3)
                Case 57
                    txt_Telefon.Tag = AusDB(Zeile.Item("txt_text"), 5)
                    CheckBox6.Checked = AusDB(Zeile.Item("lon_zahl"), 3)
                Case 58
                    txt_Telefax.Tag = AusDB(Zeile.Item("txt_text"), 5)
                    CheckBox7.Checked = AusDB(Zeile.Item("lon_zahl"), 3)
                Case 59
                    txt_EMail.Tag = AusDB(Zeile.Item("txt_text"), 5)
                    CheckBox8.Checked = AusDB(Zeile.Item("lon_zahl"), 3)
                Case 60
                    txt_URL.Tag = AusDB(Zeile.Item("txt_text"), 5)
                    CheckBox9.Checked = AusDB(Zeile.Item("lon_zahl"), 3)
                Case 61
                    CheckBox10.Checked = AusDB(Zeile.Item("lon_zahl"), 3)
                    txt_VorFirma.Tag = AusDB(Zeile.Item("txt_text"), 5)
                Case 62
                    txt_KopfLinks.Tag = AusDB(Zeile.Item("txt_text"), 5)
                Case 63
                    txt_FussLinks.Tag = AusDB(Zeile.Item("txt_text"), 5)
                Case 64
                    txt_logo.Tag = AusDB(Zeile.Item("txt_text"), 5)
                Case 65
                    ' Rows 65 to 68 and 70 hold integers, so only lon_zahl is read and it is
                    ' stored in the Tag of the matching text box.
                    txtilogolinks.Tag = AusDB(Zeile.Item("lon_zahl"), 3)
                Case 66
                    txtiLogooben.Tag = AusDB(Zeile.Item("lon_zahl"), 3)
                Case 67
                    txtilogoBreite.Tag = AusDB(Zeile.Item("lon_zahl"), 3)
                Case 68
                    txtilogoHoehe.Tag = AusDB(Zeile.Item("lon_zahl"), 3)
                Case 69
                    txt_UebersichtUebs.Tag = AusDB(Zeile.Item("txt_text"), 5)
                    b = AusDB(Zeile.Item("lon_zahl"), 3)
                    chk_UebersichtLogo.Tag = False
                Case 70
                    txtiLinienlaenge.Tag = AusDB(Zeile.Item("lon_zahl"), 3)
                Case 71
                    chk_autogroesse.Checked = AusDB(Zeile.Item("lon_zahl"), 3)
            End Select
        Next
        'Form mit Werten füllen
        oform.TagToSTE()
        o_tabelle = Nothing
        chk_UebersichtLogo.Checked = b
    End Sub

#End Region


#Region "Button - Click"
    Private Sub but_logo_Click(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles but_logo.Click
        ' Cancel leaves before the file dialog opens, so the stored logo.bld stays as it was.
        If MessageBox.Show("Mit dieser Funktion wählen Sie Ihr Logo. Die Bilddatei wird dabei in das Datenbankverzeichnis kopiert. Ein evtl. bereits gespeichertes Logo wird damit ersetzt." & vbNewLine & vbNewLine & _
                            "Weiter?", "LOGO", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Logo_laden()
    End Sub

    Private Sub Logo_laden()
        Dim datei As String = ""
        Dim grosse As String
        Dim OFD As New OpenFileDialog
        With OFD
            .Filter = "Bild-Dateien(*.BMP;*.JPG;*.JPEG;*.WMF;*.PNG;*.GIF;)|*.BMP;*.JPG;*.JPEG;*.WMF;*.PNG;*.GIF"
        End With
        ' Cancelling the dialog leaves the method through the Else branch, with no file, database
        ' or control changes.
        If OFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim fileinfo As FileInfo
            datei = OFD.FileName
            fileinfo = New FileInfo(OFD.FileName)
            ' CLng rounds the megabyte figure, so a file must round to at least 11 MB to get the
            ' warning. For example, 11,000,000 bytes is about 10.49 MB and becomes 10, so there is
            ' no message. 11,534,336 bytes is exactly 11 MB and shows "11.0 MB". The warning does
            ' not stop the load.
            If CLng(fileinfo.Length / 1024 / 1024) > 10 Then
                Dim zahl As Double = Math.Round(fileinfo.Length / 1024 / 1024, 1)
                grosse = zahl.ToString("0.0") & " MB"
                MessageBox.Show("Die Datei ist sehr groß:  " & grosse & ControlChars.CrLf & _
                                    "Verwenden Sie möglichst kleinere Dateien, da die Übertragungsraten in Netzwerken sehr groß werden können.", _
                                    "Hinweis")
            End If
        Else
            Exit Sub
        End If

        ' The bitmap is opened only to read its pixel size. It is disposed at once so the source
        ' file is no longer held open when it is copied below.
        Dim logo As Bitmap = New Bitmap(datei)
        Dim logoHoehe, logoBreite As Integer
        logoHoehe = logo.Height
        logoBreite = logo.Width
        logo.Dispose()
        ' These show the image's natural size in pixels as the starting width and height.
        txtilogoBreite.Text = logoBreite.ToString
        txtilogoHoehe.Text = logoHoehe.ToString
        'in DB schreiben
        Try
            Dim ziel As String = "logo.bld"
            ' The file is always copied under the fixed name logo.bld, and overwrite is True, so
            ' any earlier logo is replaced whatever its format.
            File.Copy(datei, _
                Path.Combine(oDBank.DBPfad, ziel), True)
            ' Only the last 50 characters of the file name are kept, which matches the
            ' 50-character limit Validierung applies to txt_logo.
            txt_logo.Text = Strings.Right(Path.GetFileName(datei), 50)
            MessageBox.Show("Datei wurde in das Datenbankverzeichnis kopiert.", _
                ziel)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' If the copy fails, the size rows are not updated either.
            Exit Sub
        End Try
        Try
            ' The new size is written straight to rows 67 and 68, before OK is pressed. Its own
            ' Try means a database error here is reported after the copy has already succeeded.
            db_ExecuteNonQuery("UPDATE Daten SET lon_zahl=" & logoBreite.ToString & " WHERE int_lfdNr=67", oDB.Conn)
            db_ExecuteNonQuery("UPDATE Daten SET lon_zahl=" & logoHoehe.ToString & " WHERE int_lfdNr=68", oDB.Conn)
        Catch ex As Exception
            Fehler(ex, "Fehler beim Speichern der Logogröße u. Position aufgetreten")
        End Try
        MessageBox.Show("Erstellen Sie jetzt ein Deckblatt-Dokument mit Button 'Test Report Deckblatt' und prüfen Sie die Position und Grösse des Logos (im Dokument nach unten scrollen).", _
                        "LOGO", MessageBoxButtons.OK)
    End Sub

    Private Sub but_logoLoeschen_Click(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles but_logoLoeschen.Click
        Try
            Dim ziel As String = "logo.bld"
            ' The file is deleted at the fixed path. txt_logo is cleared only if the delete raised
            ' no exception, and row 64 changes only on the next save.
            File.Delete(Path.Combine(oDBank.DBPfad, "logo.bld"))
            txt_logo.Text = ""
        Catch ex As Exception
            Fehler(ex, "Bild löschen")
        End Try
    End Sub

    Private Sub But_OK_Click(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) _
                        Handles but_OK.Click
        ' The Tags must be refreshed from the controls first, because DatenSpeichernInDB reads the
        ' Tag values, not the Text values.
        oform.STEtoTag()
        ' If validation fails, nothing is saved and no tooltip is shown.
        If Validierung() = False Then
        Else
            Me.Cursor = Cursors.WaitCursor
            DatenSpeichernInDB()
            If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
            ttHinweis.ToolTipTitle = "Daten dieser Seite wurden gespeichert"
            ttHinweis.ToolTipIcon = ToolTipIcon.Info
            ' An empty title text would show no tooltip, so a single space is passed as the text.
            ' The tooltip appears offset above and to the left of the button and closes after 2000
            ' ms.
            ttHinweis.Show(" ", but_OK, -150, -50, 2000)
            Me.Cursor = Cursors.Default
        End If
    End Sub

#End Region


#Region "Hilfsfunktionen"
    ''' <summary>
    ''' Stops at the first check that returns a non-empty string and returns False. It returns True
    ''' only when every check passes.
    ''' </summary>
    Private Function Validierung() As Boolean
        Validierung = False
        Dim o_val As New Validierung1
        ' All fourteen text fields go through the same Pruefe_Text call with identical arguments.
        If o_val.Pruefe_Text(txt_Firma, False, 1, 50) <> "" Then Exit Function
        If o_val.Pruefe_Text(txt_Zusatz1, False, 1, 50) <> "" Then Exit Function
        If o_val.Pruefe_Text(txt_Zusatz2, False, 1, 50) <> "" Then Exit Function
        If o_val.Pruefe_Text(txt_Strasse, False, 1, 50) <> "" Then Exit Function
        If o_val.Pruefe_Text(txt_PLZOrt, False, 1, 50) <> "" Then Exit Function
        If o_val.Pruefe_Text(txt_Telefon, False, 1, 50) <> "" Then Exit Function
        If o_val.Pruefe_Text(txt_Telefax, False, 1, 50) <> "" Then Exit Function
        If o_val.Pruefe_Text(txt_EMail, False, 1, 50) <> "" Then Exit Function
        If o_val.Pruefe_Text(txt_URL, False, 1, 50) <> "" Then Exit Function
        If o_val.Pruefe_Text(txt_VorFirma, False, 1, 50) <> "" Then Exit Function
        If o_val.Pruefe_Text(txt_KopfLinks, False, 1, 50) <> "" Then Exit Function
        If o_val.Pruefe_Text(txt_FussLinks, False, 1, 50) <> "" Then Exit Function
        If o_val.Pruefe_Text(txt_logo, False, 1, 50) <> "" Then Exit Function
        If o_val.Pruefe_Text(txt_UebersichtUebs, False, 1, 50) <> "" Then Exit Function


        ' True only when automatic size is off and a logo name is set. It and Vorzeichenart are passed
        ' to the four position and size checks.
        Dim Mussfeld As Boolean = Not (chk_autogroesse.Checked) And txt_logo.Text <> ""
        ' For example, if automatic size is off and txt_logo holds "firma.png", the four checks
        ' get Mussfeld True and Vorzeichenart 2. Otherwise they get False and 1.
        Dim Vorzeichenart As Byte = IIf(Mussfeld = True, 2, 1)

        If o_val.Pruefe_GanzZahl(txtilogolinks, Mussfeld, Vorzeichenart, 0, 0) <> "" Then Exit Function
        If o_val.Pruefe_GanzZahl(txtiLogooben, Mussfeld, Vorzeichenart, 0, 0) <> "" Then Exit Function
        If o_val.Pruefe_GanzZahl(txtilogoBreite, Mussfeld, Vorzeichenart, 0, 0) <> "" Then Exit Function
        If o_val.Pruefe_GanzZahl(txtilogoHoehe, Mussfeld, Vorzeichenart, 0, 0) <> "" Then Exit Function
        ' The line-length check always runs with its own fixed arguments, whatever the logo
        ' settings are.
        If o_val.Pruefe_GanzZahl(txtiLinienlaenge, True, 1, 0, 2000) <> "" Then Exit Function

        ' Turning on the logo for the overview is rejected while no logo name is stored.
        If txt_logo.Text = "" And chk_UebersichtLogo.Checked = True Then Validierungsfehler(chk_UebersichtLogo, 1, "Logo anzeigen", "Kein Logo gespeichert!") : Exit Function

        o_val = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Doubles each single quote so a value fits inside a quoted SQL literal. For example, O'Neil
    ''' becomes O''Neil. Convert.ToString gives an empty string for Nothing.
    ''' </summary>
    Private Function SqlText(ByVal wert As Object) As String
        Return Replace(Convert.ToString(wert), "'", "''")
    End Function

    ''' <summary>
    ''' Sends one UPDATE for each row from 51 to 71. CheckBox states go in as the words True and
    ''' False from Boolean.ToString. Numeric Tags are added to the SQL unquoted.
    ''' </summary>
    Private Sub DatenSpeichernInDB()
        ' All updates share one Try, so the first failure skips the remaining rows. Rows already
        ' written stay changed.
        Try
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET txt_Text='" & SqlText(txt_Firma.Tag) & _
                        "', lon_Zahl=" & CheckBox1.Checked.ToString & _
                        " WHERE int_lfdNr=51", oDB.Conn)
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET txt_Text='" & SqlText(txt_Zusatz1.Tag) & _
                        "', lon_Zahl=" & CheckBox2.Checked.ToString & _
                        "  WHERE int_lfdNr=52", oDB.Conn)
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET txt_Text='" & SqlText(txt_Zusatz2.Tag) & _
                        "', lon_Zahl=" & CheckBox3.Checked.ToString & _
                        "  WHERE int_lfdNr=53", oDB.Conn)
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET txt_Text='" & SqlText(txt_Strasse.Tag) & _
                        "', lon_Zahl=" & CheckBox4.Checked.ToString & _
                        "  WHERE int_lfdNr=54", oDB.Conn)
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET txt_Text='" & SqlText(txt_PLZOrt.Tag) & _
                        "', lon_Zahl=" & CheckBox5.Checked.ToString & _
                        "  WHERE int_lfdNr=55", oDB.Conn)
            ' Row 56 gets a single space as its text and takes its flag from CheckBox10.
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET txt_Text=' ', lon_Zahl=" & CheckBox10.Checked.ToString & _
                        "  WHERE int_lfdNr=56", oDB.Conn)

            db_ExecuteNonQuery( _
                    "UPDATE Daten SET txt_Text='" & SqlText(txt_Telefon.Tag) & _
                    "', lon_Zahl=" & CheckBox6.Checked.ToString & _
                    "  WHERE int_lfdNr=57", oDB.Conn)
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET txt_Text='" & SqlText(txt_Telefax.Tag) & _
                        "', lon_Zahl=" & CheckBox7.Checked.ToString & _
                        "  WHERE int_lfdNr=58", oDB.Conn)
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET txt_Text='" & SqlText(txt_EMail.Tag) & _
                        "', lon_Zahl=" & CheckBox8.Checked.ToString & _
                        "  WHERE int_lfdNr=59", oDB.Conn)
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET txt_Text='" & SqlText(txt_URL.Tag) & _
                        "', lon_Zahl=" & CheckBox9.Checked.ToString & _
                        "  WHERE int_lfdNr=60", oDB.Conn)
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET txt_Text='" & SqlText(txt_VorFirma.Tag) & _
                        "' , lon_Zahl=" & CheckBox10.Checked.ToString & _
                        " WHERE int_lfdNr=61", oDB.Conn)

            ' Rows 62 to 64 update only txt_Text, and rows 65 to 68 and 70 update only lon_zahl.
            ' The other column in those rows is left as it was.
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET txt_Text='" & SqlText(txt_KopfLinks.Tag) & _
                        "' WHERE int_lfdNr=62", oDB.Conn)
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET txt_Text='" & SqlText(txt_FussLinks.Tag) & _
                        "' WHERE int_lfdNr=63", oDB.Conn)
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET txt_Text='" & SqlText(txt_logo.Tag) & _
                        "' WHERE int_lfdNr=64", oDB.Conn)
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET lon_zahl=" & txtilogolinks.Tag.ToString & _
                        " WHERE int_lfdNr=65", oDB.Conn)
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET lon_zahl=" & txtiLogooben.Tag.ToString & _
                        " WHERE int_lfdNr=66", oDB.Conn)
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET lon_zahl=" & txtilogoBreite.Tag.ToString & _
                        " WHERE int_lfdNr=67", oDB.Conn)
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET lon_zahl=" & txtilogoHoehe.Tag.ToString & _
                        " WHERE int_lfdNr=68", oDB.Conn)
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET txt_Text='" & SqlText(txt_UebersichtUebs.Tag) & _
                        "', lon_Zahl=" & chk_UebersichtLogo.Checked.ToString & _
                        "  WHERE int_lfdNr=69", oDB.Conn)
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET lon_zahl=" & txtiLinienlaenge.Tag.ToString & _
                        " WHERE int_lfdNr=70", oDB.Conn)
            ' Row 71 always gets the fixed text autosize. Only its flag changes.
            db_ExecuteNonQuery( _
                        "UPDATE Daten SET txt_Text='autosize', lon_Zahl=" & chk_autogroesse.Checked.ToString & _
                        "  WHERE int_lfdNr=71", oDB.Conn)

        Catch ex As Exception
            Fehler(ex, "Form_EinstellungenProf > DatenSpeichernInDB")
        End Try
    End Sub

#End Region

#Region "Testaufruf Report"

    Private Sub Button1_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles but_TestaufrufReport.Click
        ' Without a current customer, the ID that DB_Scalar returns from Kunden is loaded. If
        ' nothing comes back, the Nothing branch gives Guid.Empty.
        If IDKunde = Guid.Empty Then
            Try
                Dim ergebnis As Object = DB_Scalar("Select ID from Kunden", oDB.Conn)
                Dim alterGuid As Guid = If(ergebnis Is Nothing, Nothing, CType(ergebnis, Guid))
                IDKunde = alterGuid
                oPersonen.Kunde_laden(IDKunde, False)
            Catch ex As Exception
                ' Any error while finding or loading the customer ends the handler before anything
                ' is saved.
                MessageBox.Show("Fehler aufgetreten.")
                Exit Sub
            End Try
        End If
        ' Uses the same steps as OK, so the report is built from the settings just saved.
        oform.STEtoTag()
        If Validierung() = False Then
        Else
            Me.Cursor = Cursors.WaitCursor
            DatenSpeichernInDB()
            Me.Cursor = Cursors.Default
            oPersonen.Report_Deckblatt(2, 1, "")
        End If
    End Sub

#End Region

#Region "Bildgröße"
    Private Sub but_Bildgroesse_Click(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles but_Bildgroesse.Click
        ' The check uses the fixed logo.bld path, so it only sees a logo stored through
        ' Logo_laden.
        If File.Exists(Path.Combine(oDBank.DBPfad, "logo.bld")) = False Then
            MessageBox.Show("Es wurde noch kein Logo/ Bild gespeichert", "")
        Else
            Try
                ' Using disposes the bitmap, so the file is not left open and can later be
                ' overwritten or deleted.
                Using logo As Bitmap = New Bitmap(Path.Combine(oDBank.DBPfad, "logo.bld"))
                    LabelBildGroesse.Text = "Bildgröße: " & logo.Width.ToString & " Breit x " & logo.Height.ToString & " Hoch"
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

#End Region

#Region "Logogröße und Position "
    Private Sub chk_autogroesse_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_autogroesse.CheckedChanged
        ' When automatic size is on, the width and height fields, the height button and three
        ' labels are hidden. Their visibility follows the width field.
        txtilogoBreite.Visible = Not DirectCast(sender, CheckBox).Checked
        txtilogoHoehe.Visible = txtilogoBreite.Visible
        Button1.Visible = txtilogoBreite.Visible
        Label15.Visible = txtilogoBreite.Visible
        Label19.Visible = txtilogoBreite.Visible
        Label20.Visible = txtilogoBreite.Visible
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Bildhoehe_ermitteln()
    End Sub

    Private Sub txtilogoBreite_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtilogoBreite.Validated
        Bildhoehe_ermitteln()
    End Sub

    ''' <summary>
    ''' Works out the height that keeps the stored logo's aspect ratio for the entered width. For
    ''' example, a 400 x 200 image with width 300 gives 300 / 400 = 0.75, and 0.75 x 200 = 150.
    ''' </summary>
    Private Sub Bildhoehe_ermitteln()
        Try
            ' A non-numeric width or a missing logo.bld clears the height instead of computing
            ' one.
            If IsNumeric(txtilogoBreite.Text) AndAlso File.Exists(Path.Combine(oDBank.DBPfad, "logo.bld")) Then
                Using logo As Bitmap = New Bitmap(Path.Combine(oDBank.DBPfad, "logo.bld"))
                    Dim skaliert As Double = CDbl(txtilogoBreite.Text) / logo.Width
                    Dim neueHoehe As Double = skaliert * logo.Height

                    ' Math.Round with no mode uses banker's rounding, so 150.5 gives 150 and 151.5
                    ' gives 152.
                    txtilogoHoehe.Text = Math.Round(neueHoehe, 0).ToString
                End Using
            Else
                txtilogoHoehe.Text = ""
            End If

        Catch ex As Exception
            ' An unreadable image, for example, clears the height instead of raising an error.
            txtilogoHoehe.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Only the position fields are reset. The integers are turned into their text form, and the
    ''' width and height are left as they were.
    ''' </summary>
    Private Sub But_Standardposition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Standardposition.Click
        txtilogolinks.Text = 550
        txtiLogooben.Text = 1800
    End Sub
#End Region


End Class
