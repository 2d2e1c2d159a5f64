Imports DevExpress.XtraNavBar
Imports vermoegensbilanz
Imports Xunit

''' <summary>
''' Faults that lie under many parts of 004 at once (person selector, dialogs that end with Hide, grid
''' columns, the Jet stand-in), each tried from the main window behind the licence check. Needs DISPLAY.
''' </summary>
Public Class Test_004_Gemeinsam

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    ''' <summary>Clicks the navigation bar's item of that name, as the user does.</summary>
    Friend Shared Sub Klicken(ByVal f As Form_Main, ByVal Eintrag As String)
        Dim Item As NavBarItem = f.NavBarControl1.Items.Cast(Of NavBarItem).Single(Function(i) i.Name = Eintrag)
        Hauptfenster.Aufrufen(f, "navBar_LinkClicked", f.NavBarControl1, New NavBarLinkEventArgs(New NavBarItemLink(Item)))
        Warten()
    End Sub

    ''' <summary>Lets the window work off what is queued, as the program does when it waits for the user.</summary>
    Friend Shared Sub Warten()
        For i As Integer = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    ''' <summary>The view of type T that the main window shows in its panel.</summary>
    Friend Shared Function Ansicht(Of T As Form)(ByVal f As Form_Main) As T
        Return f.PanelF.Controls.OfType(Of T).Single
    End Function

    <Fact>
    Public Sub Personenwahl_zeigt_die_zuletzt_gewaehlte_Person()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        M_Prog.AnzeigeFuerPerson = 1
        Klicken(f, "NavBarItem_VV_VV")
        Assert.Equal(1, Ansicht(Of Form_VVBilanz)(f).com_Pers.SelectedIndex)
        ' a choice outside the list of persons falls back to "alle"
        M_Prog.AnzeigeFuerPerson = 5
        Klicken(f, "NavBarItem_EA_EinAus")
        Assert.Equal(0, Ansicht(Of Form_EinnAusg)(f).com_Pers.SelectedIndex)
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Dialog_der_mit_Hide_endet_gibt_das_Hauptfenster_frei()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' "Zugangspasswort setzen": OK ends the dialog with Hide and no DialogResult
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_PW2)(Sub() f.ZugangspasswortSetzenToolStripMenuItem.PerformClick(),
                                                               Sub(d)
                                                                   d.txt_PW1.Text = "geheim"
                                                                   d.txt_PW2.Text = "geheim"
                                                                   d.but_OK.PerformClick()
                                                               End Sub))
        Warten()
        Assert.True(f.Enabled)
        Assert.StartsWith("Sicherung gesetzt: Die Datenbank wurde pa", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Freistellungsauftraege_zeigen_ihre_Spalten()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Klicken(f, "NavBarItem_EA_Freistellungsauftraege")
        Dim Liste As DataGridView = Ansicht(Of Form_Freistellungsauftraege)(f).DGV1
        Assert.Equal("Betrag", Liste.Columns("wae_Freistellungsbetrag").HeaderText)
        Assert.True(Liste.Columns("dat_gueltigBis").Visible)
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Benutzerverwaltung_zeigt_die_Benutzer_ohne_ihre_ID()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Zeilen As Integer, ID As Boolean = True
        ' signed in as the template's administrator
        M_Prog.ActiveAdmin = True
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_UserListe)(Sub() f.Benutzerverwaltung_TSMI.PerformClick(),
                                                                        Sub(d)
                                                                            Zeilen = d.DGV.Rows.Count
                                                                            ID = d.DGV.Columns("ID").Visible
                                                                            d.Close()
                                                                        End Sub))
        Assert.Equal("", Meldungen.Abholen())
        ' the template's administrator
        Assert.Equal(1, Zeilen)
        Assert.False(ID)
        M_Prog.ActiveAdmin = False
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Listen_lesen_Namen_und_Typen_wie_Jet()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' asset classes: the fill adds no key of its own to the list of contract types
        Klicken(f, "NavBarItem_VV_Assets")
        Ansicht(Of Form_Assets)(f).Dispose()
        ' the yearly overview reads the persons' Yes/No field, which Jet never leaves empty
        Klicken(f, "NavBarItem_EA_Jahresübersicht")
        Ansicht(Of Form_EinAusJahresuebersicht)(f).Dispose()
        ' a loan's collateral tab, as the loan dialogs make it: the empty lists of text columns are merged
        Using Sicherheiten As New Form_Kreditsicherheiten(Guid.NewGuid, CInt(M_Prog.eAenderArt.Aendern).ToString)
            Assert.Equal(GetType(String), CType(Sicherheiten.DGV.DataSource, DataTable).Columns("txt_Firma1").DataType)
        End Using
        Assert.Equal("", Meldungen.Abholen())

        ' a depot at a bank, with its asset entry: its ID comes back under its own name from the joined query
        Dim IDDepot As Guid = Test_004_Formulare.Depot_anlegen(), IDVermVerb As Guid = Guid.NewGuid
        Test_004_Formulare.Sql("INSERT INTO VermVerb (ID, ID__idKunde, txt_Bezeichnung) VALUES ({Guid {" & IDVermVerb.ToString & "}}, {Guid {" & Test_004_Formulare.IDKunde1.ToString & "}}, 'Depot')")
        Test_004_Formulare.Sql("UPDATE Vertrag SET ID__VermVerb = {Guid {" & IDVermVerb.ToString & "}} WHERE ID = {Guid {" & IDDepot.ToString & "}}")
        Klicken(f, "NavBarItem_VV_WP")
        Assert.Equal({IDDepot}, CType(GetType(Form_Depot1).GetField("Depots", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Ansicht(Of Form_Depot1)(f)), Guid()))
        Meldungen.Abholen()
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Fehler_beim_Laden_einer_Ansicht_laesst_das_Hauptfenster_offen()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Hauptfenster.Ohne_Programmende(f)
        ' a person number beyond the program's ten: the capital income view fails while it loads
        Test_004_Formulare.Sql("INSERT INTO Personen (ID, byt_PersNr, ID__idKunden) VALUES ({Guid {" & Guid.NewGuid.ToString & "}}, 12, {Guid {" & Test_004_Formulare.IDKunde1.ToString & "}})")
        Klicken(f, "NavBarItem_EA_EinKapVerm")
        Assert.False(f.IsDisposed)
        Assert.StartsWith("Es ist ein Fehler aufgetreten: ", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Wertpapier_rechnet_bei_offenem_Dialog_neu()
        ' the share of Test_004_Wertpapier, bought once
        Dim IDVV As Guid = CType(GetType(Test_004_Wertpapier).GetMethod("Aktie_anlegen", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, Nothing), Guid)
        Dim Posten As Integer
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Wertpapier)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vermoegen, 1, IDVV, M_Prog.eAenderArt.Aendern),
                                                                          Sub(d)
                                                                              ' "Kaufspesen" switched off and on: the lots are computed anew while the list shows them
                                                                              Hauptfenster.Aufrufen(d, "LabelKaufSpesen_MouseClick", Nothing, Nothing)
                                                                              Hauptfenster.Aufrufen(d, "LabelKaufSpesen_MouseClick", Nothing, Nothing)
                                                                              Posten = d.DGV.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
                                                                              d.but_abbrechen.PerformClick()
                                                                          End Sub))
        Assert.Equal(1, Posten)
        Assert.Equal("", Meldungen.Abholen())
    End Sub

    <Fact>
    Public Sub Jeder_Eintrag_der_Navigation_oeffnet_seine_Ansicht()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Hauptfenster.Ohne_Programmende(f)
        ' dialogs a link opens (customer choice, print preview, hints) are closed as a user would
        Dim Uhr As New System.Windows.Forms.Timer With {.Interval = 500}
        AddHandler Uhr.Tick, Sub()
                                 For Each d As Form In Application.OpenForms.Cast(Of Form).ToArray
                                     If d IsNot f AndAlso d.Visible AndAlso d.Modal AndAlso d.GetType.Name <> "MessageBoxForm" Then d.Close()
                                 Next
                             End Sub
        Uhr.Start()
        Dim Fehler As New List(Of String)
        For Each Item As NavBarItem In f.NavBarControl1.Items
            ' Rentabilität is left out until the reports have their gauges
            If Item.Name = "NavBarItem_VV_Rendite" Then Continue For
            Try
                Klicken(f, Item.Name)
            Catch ex As Exception
                Fehler.Add(Item.Name & ": " & ex.GetBaseException.Message)
            End Try
            Dim Texte As String = Meldungen.Abholen()
            If Texte <> "" Then Fehler.Add(Item.Name & ": " & Texte)
            If f.IsDisposed OrElse Not f.Enabled Then Fehler.Add(Item.Name & ": Hauptfenster " & If(f.IsDisposed, "geschlossen", "gesperrt"))
            If f.IsDisposed Then Exit For
        Next
        Uhr.Dispose()
        Assert.Empty(Fehler)
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Monat_im_Feld_mit_Maske_wird_geprueft()
        Dim f As New Form
        Dim m As New MaskedTextBox With {.Name = "txtmAb", .Text = "032024"}
        f.Controls.Add(m)
        Dim oForm As New Class_Fenster(f)
        oForm.MaskedTextBox_Validating(m, New System.ComponentModel.CancelEventArgs)
        Assert.Equal(New Date(2024, 3, 1), m.Tag)
        Assert.Equal("03.2024", m.Text)
        ' month 13: the field's hint opens and Tag marks the value as empty
        m.Text = "132024"
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Feldfehler)(Sub() oForm.MaskedTextBox_Validating(m, New System.ComponentModel.CancelEventArgs),
                                                                          Sub(d) d.but_OK.PerformClick()))
        Assert.Equal(DateTime.MinValue, m.Tag)
        Assert.Equal("", Meldungen.Abholen())
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Testfenster_zeigt_ein_leeres_Datum()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' Extras > "TEST-Nur in Entwicklung sichtbar", its button "Datum lesen"
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_TESTEN)(Sub() Hauptfenster.Aufrufen(f, "TEST_TSMI_Click", Nothing, Nothing),
                                                                      Sub(d)
                                                                          d.Button12.PerformClick()
                                                                          d.Close()
                                                                      End Sub))
        Assert.Equal(": ", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

End Class
