Imports vermoegensbilanz
Imports Xunit

''' <summary>
''' 004's reports and views of income from capital behind the licence check, from the main window: the
''' exemption orders' report (Freistellungsaufträge) of the capital income view. Needs DISPLAY.
''' </summary>
Public Class Test_004_Berichte2

    Public Sub New()
        Meldungen.Beobachten()
        M_Prog.Testversion = True
    End Sub

    ''' <summary>
    ''' A current account at "Testbank" paying 100,00 interest each month and an exemption order of 801,00 there:
    ''' the capital income view lists the twelve payments, shows the order's use for another year too, and its
    ''' report lists the order as used up.
    ''' </summary>
    <Fact>
    Public Sub Freistellungsauftraege_der_Kapitalertraege_als_PDF()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Test_004_Reports.MitGirokonto()
        Dim Bank As String = "{Guid {" & Guid.NewGuid.ToString & "}}"
        Test_004_Formulare.Sql("INSERT INTO Vertragspartner (ID, txt_Firma1, jn__jnKI, jn__Auslandsbank) VALUES (" & Bank & ", 'Testbank', True, False)")
        Test_004_Formulare.Sql("UPDATE Vertrag SET ID__Vertragspartner = " & Bank & " WHERE txt_Vertragsnummer = 'GK 4711'")
        Test_004_Formulare.Sql("UPDATE EinAus SET WAE_BETRAG = 100, Byt_ArtBerechnung = 0 WHERE TXT_BEZEICHNUNG = 'Guthabenzinsen Girokonto'")
        Test_004_Formulare.Sql("INSERT INTO Freistellungsauftraege (ID, byt_Person, dat_gueltigAb, ID__Pers, ID__VP, wae_Freistellungsbetrag) VALUES ({Guid {" & Guid.NewGuid.ToString & "}}, 1, #2020-01-01#, {Guid {" & M_Prog.IDKunde.ToString & "}}, " & Bank & ", 801)")
        Hauptfenster.Aufrufen(f, "Form_EA_Kapitalertraege_Aufruf")
        Dim k As Form_Kapitalertraege = f.PanelF.Controls.OfType(Of Form_Kapitalertraege).Single
        k.NUD_Jahr.Value = Today.Year - 1
        Assert.Equal(12, k.DGV_KE.Rows.Count)
        Assert.Equal(1, k.DGV_FSTA.Rows.Count)
        k.TabControl1.SelectedIndex = 1
        Dim Bericht As String = Test_004_Reports.Vorschau(Sub() k.But_Report.PerformClick())
        Assert.Contains("Freistellungsaufträge", Bericht)
        Assert.Contains("Testbank", Bericht)
        Assert.Contains("801,00" & vbLf & "801,00" & vbLf & "0,00", Bericht)
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

End Class
