Imports vermoegensbilanz
Imports Xunit

''' <summary>
''' 004's customers and persons, users and their login, and the outside programs
''' its dialogs start (write, notepad, Systeminfo), worked from the main window behind the licence check.
''' The Professional and multi-user parts run with M_Prog's flags as a registered licence sets them.
''' Needs DISPLAY.
''' </summary>
Public Class Test_004_Kunden
    Implements IDisposable

    ''' <summary>Leaves M_Prog as an unregistered copy has it, for the tests after this one.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit disposes the test class instance after each test, so the licence fields go back to
        ' the unregistered values after every test here, whichever flags it changed.
        Unregistriert()
    End Sub

    ''' <summary>
    ''' Friend Shared so other test classes can reset M_Prog the same way; each field that
    ''' Professional_oeffnen or a login changes is set back here.
    ''' </summary>
    Friend Shared Sub Unregistriert()
        M_Prog.Funktion = M_Prog.PrFunc.std
        M_Prog.IsSevlockRegistered = False
        M_Prog.MaxKunden = 1
        M_Prog.MaxUser = 0
        M_Prog.ActiveAdmin = False
        M_Prog.ActiveBetreuer = False
        M_Prog.ActiveBenutzerID = Guid.Empty
    End Sub

    ''' <summary>The main window as a registered Professional licence (trial, 10 customers) sets it up.</summary>
    Friend Shared Function Professional_oeffnen(Optional ByVal Benutzer As Integer = 0) As Form_Main
        ' The window is opened first and the licence flags are set afterwards, so opening runs as
        ' the unregistered copy and only the later setup call sees the Professional values.
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        M_Prog.Funktion = M_Prog.PrFunc.prof
        M_Prog.IsSevlockRegistered = True
        M_Prog.MaxKunden = 10
        ' Benutzer goes straight into MaxUser; the default 0 leaves the copy single-user, and then
        ' nobody is logged in.
        M_Prog.MaxUser = Benutzer
        ' A login is only simulated for more than one user; with 0 or 1 the active user fields are
        ' left as they were.
        If Benutzer > 1 Then
            ' the administrator of the template logged in (Form_PW_Userwahl)
            M_Prog.ActiveBenutzerID = New Guid("5E3C1B0A-2F4D-4C6B-9A8E-7D1F0B2C3A41")
            M_Prog.ActiveUserName = "admin"
            M_Prog.ActiveAdmin = True     ' byt_Rechte 2: administrator and advisor
            M_Prog.ActiveBetreuer = True
        End If
        ' The window's setup runs by name only after every flag above is set, so its menus follow
        ' the Professional, multi-user state; callers get the window back ready to click.
        Hauptfenster.Aufrufen(f, "Form_Main_Einrichten", False, False)
        Return f
    End Function

    <Fact>
    Public Sub Benutzerverwaltung_legt_einen_Benutzer_an()
        ' Five users, so the administrator is logged in and the user administration and deputy
        ' menus work as for a multi-user licence.
        Dim f As Form_Main = Professional_oeffnen(5)
        Dim Neu As String = ""
        ' The outer dialog's returned text must be empty, and so must the inner dialog's returned
        ' text together with what its handler recorded.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_UserListe)(Sub() f.Benutzerverwaltung_TSMI.PerformClick(),
            Sub(l)
                ' VB evaluates left to right: the inner dialog runs first and its handler sets
                ' Neu, then that Neu is appended to the returned text, so both must be empty for
                ' the assert below to pass.
                Neu = Test_004_Formulare.Bedienen(Of Form_User)(Sub() l.but_Neu.PerformClick(),
                                                                Sub(u)
                                                                    ' An OK with no name must keep the user dialog open;
                                                                    ' if it had closed, Neu records that the user was
                                                                    ' saved without a name.
                                                                    u.but_OK.PerformClick()     ' no name: the dialog stays
                                                                    Neu = If(u.Visible, "", "ohne Namen gespeichert")
                                                                    u.txt_Name.Text = "Berater"
                                                                    u.txt_Vorname.Text = "Bernd"
                                                                    u.but_OK.PerformClick()
                                                                End Sub) & Neu
                l.but_schliessen.PerformClick()
            End Sub))
        Assert.Equal("", Neu)
        ' The new user's ID is read back from the Benutzer table to pick him in the deputy dialog.
        Dim ID As Guid = CType(Test_004_Formulare.Sql("SELECT ID FROM Benutzer WHERE txt_Name = 'Berater' AND txt_Vorname = 'Bernd'"), Guid)
        Assert.Equal("", Meldungen.Abholen())

        ' the new user becomes the administrator's deputy, and is taken off again
        Dim Vertreter As New List(Of Integer)
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_BenutzerVertreter)(Sub() f.VertreterAendern_TSMI.PerformClick(),
            Sub(v)
                v.ComGUser.SelectedValue = ID
                v.but_Hinzufuegen.PerformClick()
                ' Three numbers are collected: grid rows after adding, matching deputy rows in
                ' Zuordnungen, grid rows after removing; the expected {1, 1, 0} means one row
                ' appears in both the grid and the table and the grid is empty again.
                Vertreter.Add(v.DGV.RowCount)
                Vertreter.Add(CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Zuordnungen WHERE byt_Art = 3 AND ID__2 = {Guid {" & ID.ToString & "}}")))
                ' The grid holds only the one deputy, so its first row is the one removed.
                v.DGV.Rows(0).Selected = True
                v.but_Entfernen.PerformClick()
                Vertreter.Add(v.DGV.RowCount)
                v.but_Schliessen.PerformClick()
            End Sub))
        Assert.Equal({1, 1, 0}, Vertreter)
        ' Removing the deputy must also remove its Zuordnungen row, leaving none of that kind at
        ' all.
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Zuordnungen WHERE byt_Art = 3")))
        Assert.Equal("", Meldungen.Abholen())

        ' the administrator changes his own password; the first try repeats it wrongly
        Dim Vorher As String = CStr(Test_004_Formulare.Sql("SELECT txt_pw FROM Benutzer WHERE txt_Name = 'admin'"))
        ' Both OK clicks happen in one dialog: the mismatched repeat keeps it open with a message,
        ' the matching pair saves.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_PW_User_Aendern)(Sub() f.BenutzerkennwortAendernTSMI.PerformClick(),
            Sub(p)
                p.txt_PW1.Text = "geheim"
                p.txt_PW2.Text = "gehiem"
                p.but_OK.PerformClick()
                p.txt_PW1.Text = "geheim"
                p.txt_PW2.Text = "geheim"
                p.but_OK.PerformClick()
            End Sub))
        ' The two messages come back in click order, joined by a line feed: the mismatch first,
        ' then the save.
        Assert.Equal(": Erfasste Passwörter sind nicht identisch" & vbLf & ": Neues Passwort gespeichert", Meldungen.Abholen())
        ' The stored value is compared before and after instead of decoded; a change shows the new
        ' password was written.
        Assert.NotEqual(Vorher, CStr(Test_004_Formulare.Sql("SELECT txt_pw FROM Benutzer WHERE txt_Name = 'admin'")))
        f.Close()
    End Sub

    ''' <summary>Fills Form_Person with a married person; the first OK lacks the Güterstand.</summary>
    Private Shared Function Verheiratet_eintragen(ByVal p As Form_Person, ByVal Vorname As String) As String
        ' Name, birth date, nationality and family status are filled so the only thing the first
        ' OK can miss is the Güterstand.
        p.txt_Name.Text = "Muster"
        p.txt_Vorname.Text = Vorname
        p.txtdGebdat.Text = "01.02.1970"
        p.com_Staatsangeh.SelectedIndex = p.com_Staatsangeh.FindStringExact("Deutschland")
        p.com_FamStand.SelectedItem = "verheiratet"
        ' Married without a Güterstand must not save; the dialog's visibility after this OK tells
        ' whether it stayed open.
        p.but_OK.PerformClick()
        Dim Vorher As Boolean = p.Visible
        p.com_Gueterstand.SelectedItem = "Gütertrennung"
        p.but_OK.PerformClick()
        ' Empty means the first OK was refused as expected; otherwise the message says the person
        ' was stored without a Güterstand.
        Return If(Vorher, "", "ohne Güterstand gespeichert")
    End Function

    <Fact>
    Public Sub Kundenwahl_legt_einen_Kunden_an_und_laedt_ihn()
        ' No users passed, so the Professional window runs without a login.
        Dim f As Form_Main = Professional_oeffnen()
        ' The menu item for the Professional customer selection must be available under this
        ' licence.
        Assert.True(f.TSMI_OpenProfEdition.Available)
        Dim Person As String = ""
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Kundenwahl)(Sub() f.TSMI_OpenProfEdition.PerformClick(),
            Sub(k)
                Person = Test_004_Formulare.Bedienen(Of Form_Person)(Sub() k.but_NeuKunde.PerformClick(), Sub(p) Person = Verheiratet_eintragen(p, "Erika"))
                ' Single fails unless exactly one customer row starts with the new name, so a
                ' duplicate or missing customer stops the test here.
                Dim Zeile As DataGridViewRow = k.DGV_KU.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("txt_Name").Value.ToString.StartsWith("Muster"))
                ' The current cell and the row selection both point at the new customer before the
                ' choose button is clicked.
                k.DGV_KU.CurrentCell = Zeile.Cells("txt_Name")
                Zeile.Selected = True
                k.but_Wahl.PerformClick()
            End Sub))
        Assert.Equal("", Person)
        ' The person is looked up by first name and Güterstand, so the query also proves the
        ' second OK stored the Güterstand.
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID__idKunden FROM Personen WHERE txt_Vorname = 'Erika' AND txt_Gueterstand = 'Gütertrennung'")
        ' IsType fails unless the query yields a Guid, which shows the person row exists and links
        ' to a customer.
        Assert.IsType(Of Guid)(ID)
        ' Choosing the customer in the dialog makes it the loaded customer in M_Prog.
        Assert.Equal(CType(ID, Guid), M_Prog.IDKunde)
        Assert.Equal("", Meldungen.Abholen())
        f.Close()
    End Sub

    <Fact>
    Public Sub Persoenliche_Daten_nehmen_Ehepartner_und_Kind_auf()
        ' Opened without the Professional flags, so the personal data menu works on the one
        ' customer the unregistered copy has.
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        f.TSMI_PersDaten.PerformClick()
        ' The selection view opens inside the main window rather than as a dialog, so the test
        ' waits and then fetches it from the window.
        Test_004_Gemeinsam.Warten()
        Dim k As Form_Kundenwahl = Test_004_Gemeinsam.Ansicht(Of Form_Kundenwahl)(f)
        ' Rows already present are counted so the later checks only depend on how many persons
        ' were added.
        Dim Vorher As Integer = k.DGV_Pers.RowCount
        Dim Partner As String = ""
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Person)(Sub() k.but_NeuPartner.PerformClick(),
                                                                     Sub(p)
                                                                         ' The partner type is chosen before the shared
                                                                         ' filling helper runs, so the spouse goes through
                                                                         ' the same Güterstand check.
                                                                         p.com_PartnerArt.SelectedItem = "Ehegatte"
                                                                         Partner = Verheiratet_eintragen(p, "Hans")
                                                                     End Sub))
        Assert.Equal("", Partner)
        Assert.Equal(Vorher + 1, k.DGV_Pers.RowCount)
        ' The spouse is stored with person number 2.
        Assert.Equal(2, CInt(Test_004_Formulare.Sql("SELECT byt_PersNr FROM Personen WHERE txt_Vorname = 'Hans' AND txt_Gueterstand = 'Gütertrennung'")))
        ' a child, single: no Güterstand asked for
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Person)(Sub() k.but_NeuKind.PerformClick(),
                                                                     Sub(p)
                                                                         p.txt_Name.Text = "Muster"
                                                                         p.txt_Vorname.Text = "Lena"
                                                                         p.txtdGebdat.Text = "03.04.2010"
                                                                         p.com_Staatsangeh.SelectedIndex = p.com_Staatsangeh.FindStringExact("Deutschland")
                                                                         ' Single, so OK saves at once without asking for a
                                                                         ' Güterstand.
                                                                         p.com_FamStand.SelectedItem = "ledig"
                                                                         p.but_OK.PerformClick()
                                                                     End Sub))
        Assert.Equal(Vorher + 2, k.DGV_Pers.RowCount)
        ' The child is stored with person number 4, not the next free number after the spouse's 2.
        Assert.Equal(4, CInt(Test_004_Formulare.Sql("SELECT byt_PersNr FROM Personen WHERE txt_Vorname = 'Lena'")))
        Assert.Equal("", Meldungen.Abholen())
        f.Close()
    End Sub

    <Fact>
    Public Sub Kundenwahl_loescht_eine_Person_und_den_Kunden()
        Dim f As Form_Main = Professional_oeffnen()
        Dim Zeilen As New List(Of Integer)
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Kundenwahl)(Sub() f.TSMI_OpenProfEdition.PerformClick(),
            Sub(k)
                ' The customer gets a married person and then a spouse, so two persons exist
                ' before anything is deleted.
                Test_004_Formulare.Bedienen(Of Form_Person)(Sub() k.but_NeuKunde.PerformClick(), Sub(p) Verheiratet_eintragen(p, "Erika"))
                Test_004_Formulare.Bedienen(Of Form_Person)(Sub() k.but_NeuPartner.PerformClick(),
                                                            Sub(p)
                                                                p.com_PartnerArt.SelectedItem = "Ehegatte"
                                                                Verheiratet_eintragen(p, "Hans")
                                                            End Sub)
                ' Expected list {2, 1, 2, 1}: two persons, one after deleting, two customers in
                ' the list, one after deleting the new customer.
                Zeilen.Add(k.DGV_Pers.RowCount)
                ' Meldungen.Knopf is set before the deletes and set back to -1 afterwards, both
                ' inside the handler and again after it returns.
                Meldungen.Knopf = 0
                ' The second of the two persons is selected for deletion.
                k.DGV_Pers.Rows(1).Selected = True
                k.but_PersLoeschen.PerformClick()
                Zeilen.Add(k.DGV_Pers.RowCount)
                Zeilen.Add(k.DGV_KU.RowCount)
                ' Any earlier selection is cleared so only the new customer is selected when the
                ' delete button is clicked.
                k.DGV_KU.ClearSelection()
                k.DGV_KU.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("txt_Name").Value.ToString.StartsWith("Muster")).Selected = True
                ' The answer "ja" is given to Eingeben before the delete click that asks for it.
                Test_004_Umsaetze.Eingeben(Nothing, "ja")
                k.but_Loeschen.PerformClick()
                Meldungen.Knopf = -1
                Zeilen.Add(k.DGV_KU.RowCount)
                k.but_schliessen.PerformClick()
            End Sub))
        Meldungen.Knopf = -1
        Assert.Equal({2, 1, 2, 1}, Zeilen)
        Dim Texte As String = Meldungen.Abholen()
        ' Contains rather than Equal: both deletion messages must be there, whatever else comes
        ' with them.
        Assert.Contains(" : Person wurde gelöscht.", Texte)
        Assert.Contains(" : Kunde wurde gelöscht.", Texte)
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Personen WHERE txt_Name = 'Muster'")))
        ' Only one customer is left in the table once the new one and its persons are gone.
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Kunden")))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>Works the start's login (Form_Main's constructor, MaxUser > 1) with a wrong and then the given password.</summary>
    Private Shared Function Anmelden(ByVal Benutzer As String, ByVal Kennwort As String) As Form_PW_Userwahl
        ' The dialog is built here and shown by the opening action, so the caller can read its
        ' fields after the login.
        Dim w As New Form_PW_Userwahl
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_PW_Userwahl)(Sub() w.ShowDialog(),
                                                                           Sub(d)
                                                                               d.com_User.SelectedItem = Benutzer
                                                                               d.txt_PW.Text = "falsch"
                                                                               ' A wrong password must be refused and keep the
                                                                               ' dialog open for the second try.
                                                                               d.but_OK.PerformClick()
                                                                               d.txt_PW.Text = Kennwort
                                                                               d.but_OK.PerformClick()
                                                                           End Sub))
        ' Exactly one message is expected, the refusal of the wrong password; the second try
        ' produces none.
        Assert.Equal("Anmeldung: Das Kennwort ist falsch.", Meldungen.Abholen())
        ' The dialog's Result must be OK, which the correct password sets.
        Assert.Equal(M_Prog.eAenderArt.OK, w.Result)
        w.Dispose()
        Return w
    End Function

    <Fact>
    Public Sub Anmeldung_beim_Start_verlangt_ein_eigenes_Kennwort()
        Dim f As Form_Main = Professional_oeffnen()
        ' MaxUser is raised only after the window's setup ran with 0, so no login happened during
        ' setup and the test drives it itself.
        M_Prog.MaxUser = 5
        ' the template's administrator with the start password; as the start does, he changes it at once
        Dim w As Form_PW_Userwahl = Anmelden("admin admin", "user")
        ' Logging in with the start password marks the user as administrator and advisor and sets
        ' jnstdpw.
        Assert.True(w.jnAdmin AndAlso w.jnBetreuer AndAlso w.jnstdpw)
        ' The password dialog changes the active user's password, so the logged-in ID is made
        ' active first.
        M_Prog.ActiveBenutzerID = w.ID_User
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_PW_User_Aendern)(Sub()
                                                                                   ' Using disposes the password dialog once ShowDialog
                                                                                   ' returns.
                                                                                   Using a As New Form_PW_User_Aendern
                                                                                       a.ShowDialog()
                                                                                   End Using
                                                                               End Sub,
                                                                               Sub(p)
                                                                                   p.txt_PW1.Text = "Geheim"
                                                                                   p.txt_PW2.Text = "Geheim"
                                                                                   p.but_OK.PerformClick()
                                                                               End Sub))
        Assert.Equal(": Neues Passwort gespeichert", Meldungen.Abholen())
        ' A second login with the new password must come back without jnstdpw.
        Assert.False(Anmelden("admin admin", "geheim").jnstdpw)
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Benutzerverwaltung_setzt_ein_Kennwort_zurueck_und_loescht_den_Benutzer()
        Dim f As Form_Main = Professional_oeffnen(5)
        Dim ID As Guid = Guid.NewGuid
        ' The password is encrypted with the same key that later decrypts the reset value, so the
        ' inserted row looks like one the program wrote.
        Dim Kennwort As String = New Class_StringSchluessel().verschluesseln("geheim", New Class_Benutzer().GetSparbuch)
        ' A second, non-admin user is written straight into the table so the test does not depend
        ' on the new-user dialog.
        Test_004_Formulare.Sql("INSERT INTO Benutzer (ID, jn__HerrFrau, txt_Name, txt_Vorname, jn__HauptUser, jn__Admin, byt_Rechte, txt_pw, jn__geloescht, jn__jnChef) " &
                               "VALUES ({Guid {" & ID.ToString & "}}, TRUE, 'Berater', 'Bernd', FALSE, FALSE, 1, '" & Kennwort & "', FALSE, FALSE)")
        ' Clears the grid's selection and selects the one row with the given name; Single fails if
        ' there is no such row or more than one.
        Dim Waehlen = Sub(l As Form_UserListe, Name As String)
                          l.DGV.ClearSelection()
                          l.DGV.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("txt_Name").Value) = Name).Selected = True
                      End Sub
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_UserListe)(Sub() f.Benutzerverwaltung_TSMI.PerformClick(),
            Sub(l)
                ' the master user is not deleted: the dialog opens for a change, and is left
                Waehlen(l, "admin")
                ' Deleting the master user gives a refusal message and opens the user dialog for a
                ' change, which is cancelled.
                Test_004_Formulare.Bedienen(Of Form_User)(Sub() l.but_Loeschen.PerformClick(), Sub(u) u.but_Abbrechen.PerformClick())
                Waehlen(l, "Berater")
                Test_004_Formulare.Bedienen(Of Form_User)(Sub() l.but_Aendern.PerformClick(),
                                                         Sub(u)
                                                             ' The reset only shows a message; the password is
                                                             ' written once the dialog is ended with OK.
                                                             u.but_Passwortzuruecksetzen.PerformClick()
                                                             u.but_OK.PerformClick()
                                                         End Sub)
                ' Decrypting with the same key must give the reset password "user".
                Assert.Equal("user", New Class_StringSchluessel().entschluesseln(CStr(Test_004_Formulare.Sql("SELECT txt_pw FROM Benutzer WHERE txt_Name = 'Berater'")), New Class_Benutzer().GetSparbuch))
                Waehlen(l, "Berater")
                ' For the second user the delete opens the user dialog and its OK confirms the
                ' delete.
                Test_004_Formulare.Bedienen(Of Form_User)(Sub() l.but_Loeschen.PerformClick(), Sub(u) u.but_OK.PerformClick())
                l.but_schliessen.PerformClick()
            End Sub))
        ' The messages come in order, joined by a line feed: the refusal for the master user, then
        ' the reset notice.
        Assert.Equal(": Master-User darf nicht gelöscht werden" & vbLf & ": Passwort wird auf 'user' zurückgesetzt, wenn Sie den Benutzer-Dialog mit OK beenden.", Meldungen.Abholen())
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Benutzer WHERE txt_Name = 'Berater'")))
        ' Only one user is left in the table, the one that was refused deletion.
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Benutzer")))
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Textdokument_erstellen_startet_WordPad()
        ' Each test that reads Test_004_Hilfe.Gemeldet gets the variable set to a new empty temp
        ' file first.
        Environment.SetEnvironmentVariable("STANDIN_PROTOKOLL", IO.Path.GetTempFileName)
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        f.Dokumente_TSMI.PerformClick()
        ' The document list is hosted in PanelF; Single fails unless exactly one such view is
        ' open.
        Dim l As Form_Dokumente_alle = f.PanelF.Controls.OfType(Of Form_Dokumente_alle).Single
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Dokument)(Sub() l.but_NeuDocKunde.PerformClick(),
                                                                       Sub(d)
                                                                           ' Creating a text document is expected to start
                                                                           ' WordPad; the dialog is then cancelled.
                                                                           d.but_TextdokumentAnlegen.PerformClick()
                                                                           d.but_Abbrechen.PerformClick()
                                                                       End Sub))
        Assert.Contains("WordPad gestartet", Test_004_Hilfe.Gemeldet("WordPad"))
        ' StartsWith, because the message goes on past the part that is checked.
        Assert.StartsWith("Dokumente: Neue Dokumente werden hier nicht mit einem bestimmten Vertrag verknüpft.", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Kontoumsatzimport_zeigt_die_Datei_im_Editor()
        Environment.SetEnvironmentVariable("STANDIN_PROTOKOLL", IO.Path.GetTempFileName)
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim ID As Guid = Test_004_Umsaetze.Girokonto(f)
        Dim Einstellung As Guid = Guid.NewGuid
        Test_004_Formulare.Sql("INSERT INTO CSVEinstellungen (ID, txt_Art, txt_Bezeichnung) VALUES ({Guid {" & Einstellung.ToString & "}}, 'umsatz', 'Testbank')")
        ' Exactly one detail row must be updated, the one of the new current account, so the
        ' import has a CSV setting to use.
        Assert.Equal(1, Class_DBCmd.db_ExecuteNonQuery("UPDATE DetailGirokonto SET id__idUmsatzImportEinstellung = {Guid {" & Einstellung.ToString & "}} WHERE ID IN (SELECT ID__Vertragsdetails FROM Vertrag WHERE ID = {Guid {" & ID.ToString & "}})", M_Prog.oDB.Conn))
        ' A unique file name in the temp folder keeps runs from meeting each other's files.
        Dim Datei As String = IO.Path.Combine(IO.Path.GetTempPath, "Umsaetze_" & Guid.NewGuid.ToString("N") & ".csv")
        ' A header and one data row, separated by semicolons.
        IO.File.WriteAllText(Datei, "Datum;Vorgang;Betrag" & vbCrLf & "01.02.2024;Miete;-500,00" & vbCrLf)
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Girokonto)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, ID, M_Prog.eAenderArt.Aendern),
            Sub(d)
                ' The account-transactions tab is selected and DoEvents lets its events run before
                ' the import button on it is clicked.
                d.TabControl1.SelectedTab = d.TabPageKontoumsaetze
                Application.DoEvents()
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_CSVDateiImport)(Sub() d.But_Kontoumsatzimport.PerformClick(),
                                                                                     Sub(c)
                                                                                         ' The timer from Datei_oeffnen is started before the
                                                                                         ' click that asks for a file and disposed right
                                                                                         ' after it, so it cannot fire into a later dialog.
                                                                                         Dim Uhr As System.Windows.Forms.Timer = Test_004_Vertraege.Datei_oeffnen(Datei)
                                                                                         c.but_DateiOeffnen.PerformClick()
                                                                                         Uhr.Dispose()
                                                                                         c.but_Schliessen.PerformClick()
                                                                                     End Sub))
                d.but_abbrechen.PerformClick()
            End Sub))
        ' The editor must be reported with the full path of the written file.
        Assert.Contains("Editor: " & Datei, Test_004_Hilfe.Gemeldet("Editor"))
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>Hilfe > Systeminformationen starts 002 from 004's own folder (My.Application.Info.DirectoryPath).</summary>
    <Fact>
    Public Sub Systeminformationen_starten_Systeminfo_aus_dem_Programmordner()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' The expected path is built from the folder of the assembly that holds Form_Main.
        Dim Programm As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Form_Main).Assembly.Location), "Systeminfo.exe")
        ' Reads a process's command line from the Linux /proc file system; a process that ended or
        ' cannot be read gives an IOException and counts as an empty line.
        Dim Befehl = Function(p As Process) As String
                         Try
                             Return IO.File.ReadAllText("/proc/" & p.Id & "/cmdline")
                         Catch ex As IO.IOException
                             Return ""
                         End Try
                     End Function
        ' Process IDs are noted before the click so only a process started by it can match.
        Dim Vorher As Integer() = Process.GetProcesses.Select(Function(p) p.Id).ToArray
        f.TSMI_TechProgInfo.PerformClick()
        Dim Gestartet As Process = Nothing
        Dim Bis As Date = Now.AddSeconds(10)
        ' Polls every 100 ms for at most 10 seconds for a new process whose command line holds the
        ' program path; a process that was running before the click is ignored.
        Do While Gestartet Is Nothing AndAlso Now < Bis
            Threading.Thread.Sleep(100)
            Gestartet = Process.GetProcesses.FirstOrDefault(Function(p) Not Vorher.Contains(p.Id) AndAlso Befehl(p).Contains(Programm))
        Loop
        Assert.NotNull(Gestartet)
        ' The started program is killed so it does not outlive the test.
        Gestartet.Kill()
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Musterdaten_loeschen_nur_in_einer_registrierten_Version()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' In the unregistered copy the menu refuses with a message and deletes nothing.
        f.MusterdatenLoeschenToolStripMenuItem.PerformClick()
        Assert.Equal("Musterdaten löschen: Die Musterdaten können nur in einer registrierten Version gelöscht werden", Meldungen.Abholen())
        ' The one sample customer is still there after the refusal.
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Kunden")))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>Extras > Programm registrieren: a made-up key, key file and code are each refused; the copy stays a trial.</summary>
    <Fact>
    Public Sub Registrierung_lehnt_erfundenen_Key_Keydatei_und_Code_ab()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Datei As String = IO.Path.Combine(IO.Path.GetTempPath, "Lizenz_" & Guid.NewGuid.ToString("N") & ".key")
        ' The key file holds made-up text that cannot be read as a key.
        IO.File.WriteAllText(Datei, "erfunden")
        Dim Code As String = "x"
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Registrierungsdialog)(Sub() f.ProgrammRegistrierenToolStripMenuItem.PerformClick(),
            Sub(r)
                r.txt_lizenznehmer.Text = "Erika Muster"
                r.txt_Lizenzkey.Text = "0b1c2d3e-4f50-4617-8293-a4b5c6d7e8f9"
                ' The made-up key is refused with the failure message.
                r.but_Lizenzkey.PerformClick()
                Dim Uhr As System.Windows.Forms.Timer = Test_004_Vertraege.Datei_oeffnen(Datei)
                ' The file is picked through the file dialog; reading it fails with the key file
                ' error.
                r.but_Lizenzdatei.PerformClick()
                Uhr.Dispose()
                ' The code is entered on the first tab page, so it is selected and DoEvents lets
                ' the switch run first.
                r.TabControl1.SelectedTab = r.TabPage1
                Application.DoEvents()
                r.txt_Vorname.Text = "Erika"
                r.txt_Name.Text = "Muster"
                r.txt_PLZ.Text = "12345"
                r.txt_FC.Text = "001ABCD-EFGH-IJKL"
                r.but_Registrieren.PerformClick()
                ' The code field is read after the refused registration; an empty value shows it
                ' was cleared.
                Code = r.txt_FC.Text
                r.but_schliessenA.PerformClick()
            End Sub))
        Dim Abgelehnt As String = "Registrierung fehlgeschlagen: Die Registrierung war nicht erfolgreich." & vbCrLf & "Bitte achten Sie auf korrekte Eingabe der Daten." & vbCrLf & "Entnehmen Sie diese Ihrem Registrierungsschreiben."
        ' Three messages in click order, joined by line feeds: the key refused, the key file
        ' error, the code refused.
        Assert.Equal(Abgelehnt & vbLf & "Es ist ein Fehler aufgetreten: Fehler beim Einlesen der Key-Datei!" & vbCrLf & "Fehler: ErrorCode_None" & vbCrLf & vbCrLf & vbLf & Abgelehnt, Meldungen.Abholen())
        Assert.Equal("", Code)
        ' After all three refusals the status bar and M_Prog still show the trial.
        Assert.Equal("Testversion", f.ToolStripStatusLabel_Lizenznehmer.Text)
        Assert.True(M_Prog.Testversion)
        Assert.False(M_Prog.IsSevlockRegistered)
        ' No row with that number is written to the Daten table.
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Daten WHERE int_lfdNr = 41")))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>The trial's start screen as the licence check shows it within the trial days (Class_Lizenz.BerechtigungPruefenBeiProgStart), then after them.</summary>
    <Fact>
    Public Sub Startbild_der_Testversion_zeigt_Tage_Produktseite_und_Lizenzkey()
        Environment.SetEnvironmentVariable("STANDIN_PROTOKOLL", IO.Path.GetTempFileName)
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' The start screen is built directly rather than from the main window, so both calls to
        ' Aufruf can be driven here.
        Dim s As New Form_ProgStart_Testversion("100202", M_Prog.ProgrammURL, M_Prog.Programmbezeichnung)
        Dim Tage As String = "", Schluessel As String = "x", Offen As Boolean
        ' Set to Professional first, so the std read after the screen closes shows the screen set
        ' it.
        M_Prog.Funktion = M_Prog.PrFunc.prof
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_ProgStart_Testversion)(Sub() s.Aufruf(False),
            Sub(t)
                Tage = t.Label_UsedDays.Text
                t.But_Produktpage.PerformClick()
                ' The registration dialog is closed without a key, and its returned text is
                ' expected to be empty.
                Schluessel = Test_004_Formulare.Bedienen(Of Form_Registrierungsdialog)(Sub() t.but_Registrieren.PerformClick(), Sub(r) r.but_SchliessenN.PerformClick())
                Offen = t.Visible
                t.but_OK.PerformClick()
            End Sub))
        ' Within the trial days the screen shows day 0 of 10.
        Assert.Equal("Heute ist der 0. Tag von insgesamt 10 Test-Tagen", Tage)
        ' The product page button is reported as opening the program's URL.
        Assert.Contains("Geöffnet: " & M_Prog.ProgrammURL, Test_004_Hilfe.Gemeldet(M_Prog.ProgrammURL))
        Assert.Equal("", Schluessel)
        ' no key entered: the screen stays, and "weiter testen" goes on with the trial of the version chosen there
        Assert.True(Offen)
        Assert.False(s.Registriert)
        Assert.Equal(M_Prog.PrFunc.std, M_Prog.Funktion)
        s.Dispose()
        ' after the trial days only "beenden" is left
        s = New Form_ProgStart_Testversion("100202", M_Prog.ProgrammURL, M_Prog.Programmbezeichnung)
        Dim Knopf As String = ""
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_ProgStart_Testversion)(Sub() s.Aufruf(True),
            Sub(t)
                ' Reads the button's text and whether the version choice is enabled, joined by a
                ' bar, so one assert checks both.
                Knopf = t.but_OK.Text & "|" & t.com_FunArt.Enabled
                t.but_OK.PerformClick()
            End Sub))
        Assert.Equal("beenden|False", Knopf)
        s.Dispose()
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>Einstellungen, "Spezial": the word "proftest" unlocks the Professional trial, "loeschen" takes it back.</summary>
    <Fact>
    Public Sub Spezial_schaltet_den_Professional_Test_frei_und_zurueck()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim e As Form_Einstellungen = Test_004_Einstellungen.Einstellungen_oeffnen(f)
        ' The word is handed to Eingeben before the button click that asks for it.
        Test_004_Umsaetze.Eingeben("Testversion", "proftest")
        e.but_Testversion.PerformClick()
        ' The setting stores a value derived from the word, not the word itself.
        Assert.Equal("tsetforp", vermoegensbilanz.My.Settings.Testversion)
        Assert.Equal("Testversion: Professional-Version zum Testen freigeschaltet." & vbCrLf & vbCrLf & "Bitte schließen Sie jezt das Programm und starten Sie es neu. ", Meldungen.Abholen())
        ' The second word, "loeschen", clears the setting again.
        Test_004_Umsaetze.Eingeben("Testversion", "loeschen")
        e.but_Testversion.PerformClick()
        Assert.Equal("", vermoegensbilanz.My.Settings.Testversion)
        Assert.Equal("elrador: gelöscht", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>A contract that ended years ago is listed when its customer is opened, and is deleted there for good.</summary>
    <Fact>
    Public Sub Abgelaufener_Vertrag_erscheint_beim_Oeffnen_des_Kunden_und_wird_endgueltig_geloescht()
        Dim f As Form_Main = Professional_oeffnen()
        ' A partner is created first so the salary contract can be linked to it.
        Test_004_Vertraege.Partner_anlegen("Arbeitgeber GmbH")
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_Gehalt)(M_Prog.eAbsender.Einnahme, "Lohn, Gehalt", "",
                                                        Sub(d)
                                                            Assert.Equal("", Test_004_Vertraege.Partner_waehlen(d.but_WahlNeu))
                                                            ' The category index and both contract dates are set
                                                            ' so the contract is already over when the customer
                                                            ' is opened.
                                                            d.comiVKat.SelectedIndex = 1
                                                            d.txtsVBezeichnung.Text = "Alter Arbeitsvertrag"
                                                            d.txtdVertragsbeginn.Text = "01.04.2010"
                                                            d.txtdVertragsende.Text = "31.12.2015"
                                                            d.txtwBrutto.Text = "2000"
                                                            d.but_OK.PerformClick()
                                                        End Sub))
        Dim Zeilen As New List(Of Integer), Vertrag As String = ""
        Dim Loeschen As String = "x"
        ' The dialogs are nested inside out: opening the customer from the selection brings a
        ' notice, which is cancelled, and then the list of expired contracts, which the outer
        ' handler works.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Vertraege_abgelaufene)(
            Sub() Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Terminhinweis)(
                Sub() Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Kundenwahl)(Sub() f.TSMI_OpenProfEdition.PerformClick(),
                    Sub(k)
                        ' The row is found by ID, not name, and made both current and selected
                        ' before choosing.
                        Dim Zeile As DataGridViewRow = k.DGV_KU.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("ID").Value.Equals(Test_004_Formulare.IDKunde1))
                        k.DGV_KU.CurrentCell = Zeile.Cells("txt_Name")
                        Zeile.Selected = True
                        k.but_Wahl.PerformClick()
                    End Sub)),
                Sub(h) h.but_Abbrechen.PerformClick())),
            Sub(a)
                Zeilen.Add(a.DGV_VTRG.RowCount)
                Vertrag = CStr(a.DGV_VTRG.Rows(0).Cells("txt_Vertragsbezeichnung").Value)
                a.DGV_VTRG.Rows(0).Selected = True
                ' Deleting for good opens the salary dialog, whose OK confirms it; the returned
                ' text must be empty.
                Loeschen = Test_004_Formulare.Bedienen(Of Form_Gehalt)(Sub() a.VertragEndgültigLöschenToolStripMenuItem.PerformClick(), Sub(d) d.but_OK.PerformClick())
                Zeilen.Add(a.DGV_VTRG.RowCount)
                a.but_Schliessen.PerformClick()
            End Sub))
        Assert.Equal("Alter Arbeitsvertrag", Vertrag)
        Assert.Equal("", Loeschen)
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Vertrag WHERE txt_Vertragsbezeichnung = 'Alter Arbeitsvertrag'")))
        ' {1, 0}: the expired contract is the one row in the list before deleting, and the list is
        ' empty after.
        Assert.Equal({1, 0}, Zeilen)
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

End Class
