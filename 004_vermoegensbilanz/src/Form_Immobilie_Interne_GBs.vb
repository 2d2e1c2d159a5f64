' Lists the land-register entries of sections 2 and 3 for the property on this form, and sends
' button, menu and double-click actions to the dialogs that edit them. Each loader builds a query
' filtered by section number, list category and the ID from oImmo.oVermVerb, loads it through
' Class_DBTabelle, and adds one list row per record with the record ID in the row's Tag. The new,
' change and delete routines call Aufruf on a dialog, read its Result, dispose it, and reload the
' list only when the result shows a change. After a reload, ZeileSelektieren2/3 select the row
' whose Tag matches ID_A2/ID_A3. Option Strict Off is what lets the untyped Tag be assigned to a
' Guid without a cast.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System.Math
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports VB = Microsoft.VisualBasic

Partial Public Class Form_Immobilie
    Inherits System.Windows.Forms.Form

    ' Grundbuch nachfolgend GB
    '=========================================================================================================
    ' GB Abtlg 2
    ' Prozeduren und Methoden
    '=========================================================================================================


    Public Sub DatenInListView_Einlesen2()
        Dim oRow As DataRow
        Dim oTabelle As Class_DBTabelle
        Dim sSqlString As String
        Dim oDataTable As DataTable

        oTabelle = New Class_DBTabelle("Grundbuch", M_Prog.oDB.Conn) ' Grundbuch zq Class_DBTabelle hinzufügen

        ' The INNER JOIN on Listen drops entries whose byt_Art has no list entry. The LEFT JOIN
        ' keeps entries that have no creditor, so txt_Firma1 can be null below.
        sSqlString = "  SELECT Grundbuch.*, Listen.txt_text, Vertragspartner.txt_Firma1, Listen.txt_kategorie"
        sSqlString &= " FROM (Grundbuch INNER JOIN Listen ON Grundbuch.byt_Art = Listen.lon_IdentNr) LEFT JOIN Vertragspartner ON Grundbuch.ID__GSGlaeubiger = Vertragspartner.ID"
        sSqlString &= " WHERE (Grundbuch.byt_Abteilung = 2) "
        ' The Guid is written as an Access GUID literal in the form {Guid {xxxxxxxx-xxxx-...}},
        ' the format that Guid.ToString produces inside the braces.
        sSqlString &= " AND (Grundbuch.ID__VVHuG = {Guid {" & oImmo.oVermVerb.ID.ToString & "}})"
        sSqlString &= " AND (Listen.txt_Kategorie = 'GB2Eintrag') "
        sSqlString &= " ORDER BY byt_Rangstelle "

        ' -- Daten über Klasse besorgen --
        oTabelle.DT_aus_DB_fuellen(sSqlString, False)
        oDataTable = oTabelle.Get_DT

        ' The list is emptied before the Try block, so if a row fails, only the rows added before
        ' it remain.
        LiV_A2.Items.Clear()

        Try
            LiV_A2.BeginUpdate()

            For Each oRow In oDataTable.Rows
                ' lvitem is not declared in this method, so it is shared with the other loops that
                ' use the same name. The empty item text fills the first column, and each data
                ' value is added as a sub-item.
                lvitem = New ListViewItem("")
                lvitem.SubItems.Add(oRow.Item("byt_Rangstelle").ToString) 'Text, 0 Rang
                lvitem.SubItems.Add(oRow.Item("txt_Text").ToString)
                lvitem.SubItems.Add(oRow.Item("txt_sText").ToString)
                ' Every record must add the same number of sub-items, or later values move into
                ' the wrong columns, so a blank " " stands in for a null amount or creditor.
                ' FormatNumber formats the amount by the system's regional settings.
                If Not IsDBNull(oRow.Item("wae_Betrag")) Then
                    lvitem.SubItems.Add(FormatNumber(oRow.Item("wae_Betrag")))
                Else
                    lvitem.SubItems.Add(" ")
                End If
                If Not IsDBNull(oRow.Item("txt_Firma1")) Then
                    lvitem.SubItems.Add(oRow.Item("txt_Firma1"))
                Else
                    lvitem.SubItems.Add(" ")
                End If
                ' ZeileSelektieren2 later compares this ID against ID_A2 to find the row again.
                lvitem.Tag = oRow.Item("ID") ' in richtiger Reihenfolge einfügne (falls Feld später sortiert wird, kann hier Datum stehen)
                LiV_A2.Items.Add(lvitem)
            Next

        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        Finally
            ' Finally always calls EndUpdate, so the list redraws even after an error was
            ' reported.
            LiV_A2.EndUpdate()
        End Try

    End Sub


#Region "GB Abtlg 2 Grundpfandnachfolgend GP Rechte Schaltflächen"
    ' ------------------------------------------------
    ' -- GB Abtlg 2 Grundpfandnachfolgend GP Rechte --
    ' ------------------------------------------------


#Region "GB Abtlg 2 Button und Tastenklick, MenüClick"
    Private Sub GB2Neu()
        ' Entries belong to a saved property, so while the form is still in Neu mode the user is
        ' told to save first and no dialog opens.
        If AenderArt = M_Prog.eAenderArt.Neu Then ' Die Änderungsart aus dem Form_Immobilie ist dann gerade Neu eingeben, kann aber auch sein, dass es hier gebraucht wird
            MessageBox.Show("Bitte speichern Sie zuerst die Immobilie (Button ""Speichern"")" & vbCrLf & _
                "Anschließend können Sie Grundpfandrechte erfassen.", _
                "Grundpfandrechte", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frm As New Form_GBLastenBeschr(ID_VermVerb)
        frm.Aufruf(Guid.Empty, M_Prog.eAenderArt.Neu)
        Dim neueArt = frm.Result
        frm.Dispose()

        ' Any result except Abbruch reloads the list. ZeileSelektieren2 then looks for ID_A2,
        ' which this method does not change.
        If neueArt <> M_Prog.eAenderArt.Abbruch Then
            DatenInListView_Einlesen2()
            ZeileSelektieren2()
        End If
    End Sub
    Private Sub GB2Aendern()
        ' The dialog opens only when ZeileGewaehlt returns True, and it receives ID_A2.
        If Not oForm.ZeileGewaehlt(LiV_A2, ID_A2) = True Then Exit Sub

        Dim frm As New Form_GBLastenBeschr(ID_VermVerb)
        frm.Aufruf(ID_A2, M_Prog.eAenderArt.Aendern)
        Dim neueArt = frm.Result
        frm.Dispose()

        ' The change dialog can also end in a deletion, so both results reload. A deleted ID has
        ' no matching row, so ZeileSelektieren2 then only focuses the list.
        If neueArt = M_Prog.eAenderArt.Aendern Or neueArt = M_Prog.eAenderArt.Loeschen Then
            DatenInListView_Einlesen2()
            ZeileSelektieren2()
        End If
    End Sub
    Private Sub GB2Loeschen()
        If Not oForm.ZeileGewaehlt(LiV_A2, ID_A2) = True Then Exit Sub

        Dim frm As New Form_GBLastenBeschr(ID_VermVerb)
        frm.Aufruf(ID_A2, M_Prog.eAenderArt.Loeschen)
        Dim neueArt = frm.Result
        frm.Dispose()

        ' There is no reselect after a delete, because the removed ID can no longer match any row.
        If neueArt = M_Prog.eAenderArt.Loeschen Then
            DatenInListView_Einlesen2()
        End If
    End Sub
    ''' <summary>
    ''' Buttons, context-menu items and the double-click handler all call the same three routines,
    ''' so every trigger behaves the same way.
    ''' </summary>
    Private Sub but_Neu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Neu2.Click
        GB2Neu()
    End Sub
    Private Sub but_aendern2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_aendern2.Click
        GB2Aendern()
    End Sub
    Private Sub but_loeschen2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen2.Click
        GB2Loeschen()
    End Sub

    Private Sub TSMI_GB2_aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_GB2_aendern.Click
        GB2Aendern()
    End Sub

    Private Sub TSMI_GB2_neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_GB2_neu.Click
        GB2Neu()
    End Sub

    Private Sub TSMI_GB2_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_GB2_loeschen.Click
        GB2Loeschen()
    End Sub

    Private Sub LiV_A2_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LiV_A2.MouseDoubleClick
        GB2Aendern()
    End Sub

    Public Sub ZeileSelektieren2()
        Dim WertID As Guid
        ' The IDs are compared as strings, and the loop stops at the first match. If nothing
        ' matches, no row is selected, but the list still gets focus.
        For Each lvitem In LiV_A2.Items
            WertID = lvitem.Tag
            If WertID.ToString = ID_A2.ToString Then
                lvitem.Selected = True
                lvitem.Focused = True
                lvitem.EnsureVisible()
                Exit For
            End If
        Next

        LiV_A2.Focus()
    End Sub
#End Region

#End Region ' GB Abtlg 2 Grundpfandnachfolgend GP Rechte Schaltflächen

#Region "GB Abtlg 3 Grundpfand nachfolgend GP Lasten Beschränkung Schaltflächen"
    '' ----------------------------------------------
    '' -- GB Abtlg 3 Grundpfand nachfolgend GP Lasten und Beschränkungen --
    '' ----------------------------------------------
    Private Sub TabPage_A3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_A3.Enter
        ' The setup must run before the load, because it clears columns and items. In the reverse
        ' order, the freshly loaded rows would be wiped. Both steps run again every time the tab
        ' is entered.
        ListView_A3_Einrichten3()

        DatenInListView_Einlesen3()

    End Sub

    Public Sub ListView_A3_Einrichten3()
        Dim oLV As ListView = Me.LiV_A3

        oLV.Clear() 'MUSS im designmode - evtl. auch drotz designmode probleme mit upate flags
        oLV.View = View.Details
        oLV.FullRowSelect = True
        oLV.HideSelection = False

        ' The zero-width column holds each item's empty main text. The four visible columns then
        ' match the four sub-items that DatenInListView_Einlesen3 adds.
        oLV.Columns.Add("Dummy", 0, HorizontalAlignment.Right)

        oLV.Columns.Add("Rangstelle", 80, HorizontalAlignment.Center)

        oLV.Columns.Add("Art", 220, HorizontalAlignment.Left)
        oLV.Columns.Add("Betrag", 100, HorizontalAlignment.Right)
        oLV.Columns.Add("Gläubiger", 300, HorizontalAlignment.Left)

        oLV = Nothing

    End Sub

    Public Sub DatenInListView_Einlesen3()
        Dim oRow As DataRow
        Dim oTabelle As Class_DBTabelle
        Dim sSqlString As String
        Dim oDataTable As DataTable

        oTabelle = New Class_DBTabelle("Grundbuch", M_Prog.oDB.Conn) ' Grundbuch zq Class_DBTabelle hinzufügen


        ' Unlike section 2, the creditor table is joined with INNER JOIN, so entries without a
        ' creditor are left out of section 3. No short-text column is selected or shown.
        sSqlString = "SELECT Grundbuch.*, Listen.txt_text, Vertragspartner.txt_Firma1"
        sSqlString &= " FROM (Grundbuch INNER JOIN Vertragspartner ON Grundbuch.ID__GSGlaeubiger = Vertragspartner.ID) INNER JOIN Listen ON Grundbuch.byt_Art = Listen.lon_IdentNr"
        sSqlString &= " WHERE (((Listen.txt_kategorie)='GB3Eintrag'))"
        sSqlString &= " AND (ID__VVHuG={Guid {" & oImmo.oVermVerb.ID.ToString & "}})"
        sSqlString &= " AND (byt_Abteilung=3)"
        sSqlString &= " ORDER BY byt_Rangstelle "

        ' -- Daten über Klasse besorgen --
        oTabelle.DT_aus_DB_fuellen(sSqlString, False)
        oDataTable = oTabelle.Get_DT

        LiV_A3.Items.Clear()

        Try
            LiV_A3.BeginUpdate()

            For Each oRow In oDataTable.Rows
                ' Each row gets four sub-items after the empty text, one for each of the columns
                ' set up in ListView_A3_Einrichten3.
                lvitem = New ListViewItem("")
                lvitem.SubItems.Add(oRow.Item("byt_Rangstelle").ToString) 'Text, 0 Rang
                lvitem.SubItems.Add(oRow.Item("txt_Text").ToString)
                If Not IsDBNull(oRow.Item("wae_Betrag")) Then
                    lvitem.SubItems.Add(FormatNumber(oRow.Item("wae_Betrag")))
                Else
                    lvitem.SubItems.Add(" ")
                End If
                If Not IsDBNull(oRow.Item("txt_Firma1")) Then
                    lvitem.SubItems.Add(oRow.Item("txt_Firma1"))
                Else
                    lvitem.SubItems.Add(" ")
                End If
                lvitem.Tag = oRow.Item("ID") ' in richtiger Reihenfolge einfügne (falls Feld später sortiert wird, kann hier Datum stehen)
                LiV_A3.Items.Add(lvitem)
            Next

        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        Finally
            LiV_A3.EndUpdate()
        End Try

    End Sub


#Region "GB Abtlg 3 Button und Tastenklick, MenüClick"

    Private Sub GB3Neu()
        ' This is the same saved-property check as in GB2Neu. Section 3 entries are edited in
        ' Form_Grundpfandrecht instead of Form_GBLastenBeschr.
        If AenderArt = M_Prog.eAenderArt.Neu Then ' Die Änderungsart aus dem Form_Immobilie ist dann gerade Neu eingeben, kann aber auch sein, dass es hier gebraucht wird
            MessageBox.Show("Bitte speichern Sie zuerst die Immobilie (Button ""Speichern"")" & vbCrLf & _
                "Anschließend können Sie Grundpfandrechte erfassen.", _
                "Grundpfandrechte", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frm As New Form_Grundpfandrecht(ID_VermVerb)
        frm.Aufruf(Guid.Empty, M_Prog.eAenderArt.Neu)
        Dim neueArt = frm.Result
        frm.Dispose()

        If neueArt <> M_Prog.eAenderArt.Abbruch Then
            DatenInListView_Einlesen3()
            ZeileSelektieren3()
        End If
    End Sub
    Private Sub GB3Aendern()
        If Not oForm.ZeileGewaehlt(LiV_A3, ID_A3) = True Then Exit Sub

        Dim frm As New Form_Grundpfandrecht(ID_VermVerb)
        frm.Aufruf(ID_A3, M_Prog.eAenderArt.Aendern)
        Dim neueArt = frm.Result
        frm.Dispose()

        ' As in section 2, both a change and a deletion from the edit dialog reload the list
        ' before the row is reselected by ID_A3.
        If neueArt = M_Prog.eAenderArt.Aendern Or neueArt = M_Prog.eAenderArt.Loeschen Then
            DatenInListView_Einlesen3()
            ZeileSelektieren3()
        End If
    End Sub
    Private Sub GB3Loeschen()
        If Not oForm.ZeileGewaehlt(LiV_A3, ID_A3) = True Then Exit Sub

        Dim frm As New Form_Grundpfandrecht(ID_VermVerb)
        frm.Aufruf(ID_A3, M_Prog.eAenderArt.Loeschen)
        Dim neueArt = frm.Result
        frm.Dispose()

        If neueArt = M_Prog.eAenderArt.Loeschen Then
            DatenInListView_Einlesen3()
        End If
    End Sub

    Private Sub but_Neu3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Neu3.Click
        GB3Neu()
    End Sub

    Private Sub HinzuTSMI_A3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HinzuTSMI_A3.Click
        GB3Neu()
    End Sub

    Private Sub ÄndernAnzTSMI_A3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÄndernAnzTSMI_A3.Click
        GB3Aendern()
    End Sub

    Private Sub but_Aendern3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_aendern3.Click
        GB3Aendern()
    End Sub

    Private Sub LiV_A3_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LiV_A3.MouseDoubleClick
        GB3Aendern()
    End Sub

    Private Sub but_loeschen3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen3.Click
        GB3Loeschen()
    End Sub

    Private Sub EntfTSMI_A3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntfTSMI_A3.Click
        GB3Loeschen()
    End Sub

    Public Sub ZeileSelektieren3()
        Dim WertID As Guid
        For Each lvitem In LiV_A3.Items
            WertID = lvitem.Tag
            If WertID.ToString = ID_A3.ToString Then
                lvitem.Selected = True
                lvitem.Focused = True
                lvitem.EnsureVisible()
                Exit For
            End If
        Next

        LiV_A3.Focus()
    End Sub
#End Region ' GB Abtlg 3 Button und Tastenklick, MenüClick

#End Region ' GB Abtlg 3Grundpfandnachfolgend GP Lasten Beschränkung Schaltflächen

#Region " Buttons"

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the topic immobilie.htm from the help file at M_Prog.HilfePfad, with this form as
        ' the parent.
        Windows.Forms.Help.ShowHelp(Me, M_Prog.HilfePfad, "immobilie.htm")
    End Sub

#End Region ' Buttons

End Class
