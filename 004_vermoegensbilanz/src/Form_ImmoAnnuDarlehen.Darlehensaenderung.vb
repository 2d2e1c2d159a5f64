Partial Public Class Form_ImmoAnnuDarlehen
    Inherits System.Windows.Forms.Form

#Region "Darlehensänderungen"
    ''' <summary>
    ''' Erfasst eine neue Darlehensänderung der gewählten Art ("Auszahlung", "DisagioGebuehr",
    ''' "Zinssatz", "Annuitaet", "Kontostand", "Sondertilgung"; "c" = abgebrochen) in ihrem Dialog,
    ''' speichert sie und rechnet den Tilgungsplan neu.
    ''' </summary>
    Private Sub Darlehensaenderung_Neuanlage(ByVal Art As String)
        ' Each accepted name maps to the byt_Art code that Darlehensaenderung_Dialog switches on.
        ' Codes 5 and 7 to 11 have no entry there, so no dialog exists for them.
        Dim bArt As Byte
        Select Case Art
            Case "Auszahlung" : bArt = 1
            Case "DisagioGebuehr" : bArt = 2
            Case "Zinssatz" : bArt = 3
            Case "Sondertilgung" : bArt = 4
            Case "Annuitaet" : bArt = 6
            Case "Kontostand" : bArt = 12
            ' Any other text, including "c" from a cancelled selection, returns without creating a
            ' row.
            Case Else
                Exit Sub
        End Select

        ' The new row gets the loan ID before the dialog fills the rest. It is only passed back
        ' with SetAendNeueDR and saved when the dialog returns OK, so a cancelled dialog stores
        ' nothing.
        Dim DR As DataRow = oDR.oTP.GetAendNeueDR
        DR("ID__idVermVerb") = oDR.oVermVerb.ID
        If Darlehensaenderung_Dialog(bArt, M_Prog.eAenderArt.Neu, DR) = M_Prog.eAenderArt.OK Then
            oDR.oTP.SetAendNeueDR(DR)
            Darlehensaenderung_Speichern()
        End If
    End Sub

    ''' <summary>
    ''' Öffnet die markierte Darlehensänderung in ihrem Dialog und speichert die Änderung.
    ''' </summary>
    Private Sub Darlehensaenderung_aendern()
        ' A Guid.Empty result, or a row the plan cannot find, ends here without opening a dialog.
        Dim ID As Guid = oForm.DGV_GewaehlteZeile_ID(DGV_Aend)
        If ID = Guid.Empty Then Exit Sub
        Dim DR As DataRow = oDR.oTP.GetAendDataRow(ID)
        If DR Is Nothing Then Exit Sub

        ' The stored byt_Art chooses the dialog, so an edited row opens in the dialog of its own
        ' kind. Loeschen marks the row deleted and then saves. Any other result saves nothing.
        Select Case Darlehensaenderung_Dialog(CByte(DR("byt_Art")), M_Prog.eAenderArt.Aendern, DR)
            Case M_Prog.eAenderArt.OK
                Darlehensaenderung_Speichern()
            Case M_Prog.eAenderArt.Loeschen
                DR.Delete()
                Darlehensaenderung_Speichern()
        End Select
    End Sub

    ''' <summary>
    ''' Löscht die markierte Darlehensänderung nach Rückfrage.
    ''' </summary>
    Private Sub Darlehensaenderung_Loeschung()
        Dim ID As Guid = oForm.DGV_GewaehlteZeile_ID(DGV_Aend)
        If ID = Guid.Empty Then Exit Sub
        ' The default button is No, so pressing Enter does not delete.
        If MessageBox.Show("Soll die markierte Darlehensänderung gelöscht werden?", "Darlehensänderung löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim DR As DataRow = oDR.oTP.GetAendDataRow(ID)
        If DR Is Nothing Then Exit Sub
        ' Delete marks the row deleted in its table. Darlehensaenderung_Speichern then calls the
        ' plan's save and recomputes.
        DR.Delete()
        Darlehensaenderung_Speichern()
    End Sub

    ''' <summary>
    ''' Der Dialog zur Art der Änderung (byt_Art wie in Class_TP_Annuitaetendarlehen) füllt DR und
    ''' gibt OK, Loeschen oder Abbruch zurück.
    ''' </summary>
    Private Function Darlehensaenderung_Dialog(ByVal bArt As Byte, ByVal AenderArt_ As M_Prog.eAenderArt, ByVal DR As DataRow) As M_Prog.eAenderArt
        ' Abbruch stays the result when bArt matches no case, or when the balance dialog returns
        ' neither a value nor Loeschen.
        Dim Ergebnis As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
        ' Only the interest-rate and special-repayment dialogs receive the bullet-loan flag.
        Dim Fest As Boolean = (Darlehensart = DarlArt.Festdarlehen)
        Select Case bArt
            Case 1
                Dim f As New Form_Darlehensauszahlung(AenderArt_, DR, oDR.oTP)
                f.ShowDialog() : Ergebnis = f.Get_Result : f.Dispose()
            Case 2
                Dim f As New Form_DamnumGebuehr(AenderArt_, DR)
                f.ShowDialog() : Ergebnis = f.Get_Result : f.Dispose()
            Case 3
                Dim f As New Form_Zinssatzaenderung(AenderArt_, DR, Fest)
                f.ShowDialog() : Ergebnis = f.Get_Result : f.Dispose()
            Case 4
                Dim f As New Form_Sondertilgung(AenderArt_, DR, Fest, oDR.oTP)
                f.ShowDialog() : Ergebnis = f.Get_Result : f.Dispose()
            Case 6
                Dim f As New Form_Annuitaetenaenderung(AenderArt_, DR)
                f.ShowDialog() : Ergebnis = f.Get_Result : f.Dispose()
            Case 12
                ' The balance kind uses a generic date-and-amount dialog that does not take the
                ' row, so its values are written into DR here.
                Dim f As New Form_Datum_Betrag
                If AenderArt_ = M_Prog.eAenderArt.Neu Then
                    ' A new balance entry starts with today's date and an amount of 0.
                    f.aufruf(AenderArt_, Today, 0)
                Else
                    f.aufruf(AenderArt_, CDate(DR("dat_Datum")), CDbl(DR("wae_Wert")))
                End If
                Select Case f.Result
                    ' A confirmed entry comes back as Neu or Aendern. Both become OK, so callers
                    ' treat this kind like the others.
                    Case M_Prog.eAenderArt.Neu, M_Prog.eAenderArt.Aendern
                        ' Only a new row gets a fresh ID, kind 12 and an empty end date. An edited
                        ' row keeps these.
                        If AenderArt_ = M_Prog.eAenderArt.Neu Then
                            DR("ID") = Guid.NewGuid
                            DR("byt_Art") = 12
                            DR("dat_datumbis") = DBNull.Value
                        End If
                        DR("dat_Datum") = CDate(f.txtdDatum.Tag)
                        DR("wae_Wert") = CDbl(f.txtwBetrag.Tag)
                        DR("txt_Art") = "Darlehensstand"
                        Ergebnis = M_Prog.eAenderArt.OK
                    Case M_Prog.eAenderArt.Loeschen
                        Ergebnis = M_Prog.eAenderArt.Loeschen
                End Select
                f.Dispose()
        End Select
        Return Ergebnis
    End Function

    Private Sub Darlehensaenderung_Speichern()
        ' Every path that creates, edits or deletes a change ends here, so the database, the plan
        ' and the grid are updated together.
        oDR.oTP.AenderungsDaten_speichern_in_DB()
        ' Der Plan wird mit neuem oTP gerechnet; die Liste bindet danach an dessen Daten.
        Tilgungsplan_berechnen(True)
        ' The grid is rebuilt in full, because DGV_DarlAenderungen_Einrichten sets the data source
        ' first and then the column layout and the date sort.
        DGV_DarlAenderungen_Einrichten()
    End Sub
#End Region

End Class
