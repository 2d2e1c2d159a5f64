' A modal dialog that imports a CSV or text file, either account transactions or historical
' security prices, as set by the Class_CSV_Import object passed to Aufruf. Aufruf must run first:
' it stores that object and the ISIN, sets up the form for the import kind and then shows it
' modally. Every handler reads oCSV. For historical prices, choosing a saved setting loads URL,
' folder and file into oCSVImportDaten, and Daten_Lesen copies these into labels. Choosing a file
' passes it to the matching import method, and Result tells the caller whether the import
' succeeded.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraEditors
Imports System

Public Class Form_CSVDateiImport

    Inherits DevExpress.XtraEditors.XtraForm

    Dim oCSVEinstellungen() As cCSVEinstellungen
    Dim oCSV As Class_CSV_Import
    Dim ISIN As String
    Dim tips As ToolTip
  
    ''' <summary>
    ''' The three kind checks are independent Ifs, and ShowDialog is reached for every kind except
    ''' unbelegt.
    ''' </summary>
    Public Sub Aufruf(ByVal oCSV1 As Class_CSV_Import, ByVal ISIN_ As String)

        oCSV = oCSV1
        ISIN = ISIN_
        If oCSV.CSVImp_Art = Class_CSV_Import.eCSVImp.GirokontoUmsaetze Then
            Text = " Kontoumsätze importieren "
            GroupControlImportEinstellung.Visible = False
            Call Daten_Lesen()
        End If
        If oCSV.CSVImp_Art = Class_CSV_Import.eCSVImp.WPHistKurse Then
            Com_Einst.Items.Add("")
            Dim oDBT As New Class_DBTabelleZumAnzeigen("CSVEinstellungen", M_Prog.oDB.Conn)
            ' Only settings whose txt_Art is 'histkurse' are offered. ID becomes the selected
            ' value and txt_Bezeichnung the visible text.
            oDBT.DT_aus_DB_fuellen("SELECT * FROM CSVEinstellungen WHERE txt_Art='histkurse'")

            With Me.Com_Einst
                .DisplayMember = "txt_Bezeichnung"
                .ValueMember = "ID"
                .DataSource = oDBT.Get_DT

            End With
        End If
        ' The form is never shown for this kind, so Result keeps its default Abbruch.
        If oCSV.CSVImp_Art = Class_CSV_Import.eCSVImp.unbelegt Then
            MsgBox("Art wurden noch nicht belegt")
            Exit Sub
        End If
        Me.ShowDialog()
    End Sub

    Private Sub Com_Einst_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Com_Einst.SelectedIndexChanged
        If Com_Einst.Items.Count > 0 Then
            ' The chosen setting's ID is stored on the import object, its data is reloaded from
            ' the database, and then the labels are refreshed.
            oCSV.IDEinstellung = Com_Einst.SelectedValue
            oCSV.oCSVImportDaten.DatenLesenAusDB(oCSV.IDEinstellung)
            Call Daten_Lesen()
        End If
    End Sub

    Private Sub Daten_Lesen()
        label1Url.Text = oCSV.oCSVImportDaten.Url
        Label1User.Text = oCSV.oCSVImportDaten.UserKW
        GroupControl2.Text = "Datei-Import                   Einstellung:  " + oCSV.oCSVImportDaten.Bezeichnung
        Label2Pfad.Text = oCSV.oCSVImportDaten.Importverzeichnis
        Label2Datei.Text = oCSV.oCSVImportDaten.Importdatei
    End Sub

    Private Sub Form_CSVDateiWahl_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

    End Sub

    Private Sub Form_CSVDateiWahl_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        If tips IsNot Nothing Then tips.Dispose()
    End Sub

    Private Sub but_Browser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Browser.Click

        Try
            If oCSV.CSVImp_Art = Class_CSV_Import.eCSVImp.WPHistKurse Then
                ' The ISIN is put on the clipboard before the browser opens. The tooltip appears
                ' 200 pixels left of the button for 2000 ms.
                Clipboard.SetDataObject(ISIN)
                If tips Is Nothing Then tips = New ToolTip
                With tips
                    .ToolTipTitle = "ISIN wurde in Zwischenablage kopiert."
                    .ToolTipIcon = ToolTipIcon.Info
                    .Show("Browser wird aufgerufen", but_Browser, -200, 0, 2000)
                End With
            End If
            Dim URL As String = ""
            ' With no URL stored in the setting, the browser opens google.de instead.
            If oCSV.oCSVImportDaten.Url = "" Then
                URL = "http://www.google.de"
            Else
                URL = oCSV.oCSVImportDaten.Url
            End If

            Class_InternetInfo.AmDesktopOeffnen(URL)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub but_DateiOeffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_DateiOeffnen.Click
        ' The chosen file opens in Notepad for viewing only. Nothing is imported and Result is
        ' unchanged.
        Dim oFD As New OpenFileDialog
        oFD.Filter = "CSV-/Text-Dateien (*.csv;*.txt;)|*.csv;*.txt"
        oFD.FileName = oCSV.oCSVImportDaten.Importdatei
        oFD.InitialDirectory = oCSV.oCSVImportDaten.Importverzeichnis

        If oFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim Datei As String = oFD.FileName
            Shell("notepad.exe """ & Datei & """", vbNormalFocus)
        End If

        oFD.Dispose()
    End Sub

    Private Sub but_DateiWaehlen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_DateiWaehlen.Click
        Dim oFD As New OpenFileDialog
        oFD.Filter = "CSV-/Text-Dateien (*.csv;*.txt;)|*.csv;*.txt"
        oFD.FileName = oCSV.oCSVImportDaten.Importdatei
        oFD.InitialDirectory = oCSV.oCSVImportDaten.Importverzeichnis

        Dim Datei As String
        ' Cancelling disposes the dialog and returns, leaving Result unchanged.
        If oFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            Datei = oFD.FileName
            oFD.Dispose()
        Else
            oFD.Dispose()
            Exit Sub
        End If

        ' Lets the form repaint after the file dialog closes, before the possibly long import
        ' runs.
        Application.DoEvents()
        If oCSV.CSVImp_Art = Class_CSV_Import.eCSVImp.GirokontoUmsaetze Then
            ' A failed import returns without hiding the form, so the user can pick another file.
            If oCSV.CSV_Einlesen_GirokontoUmsaetze(Datei) = False Then
                Exit Sub
            End If
        End If
        If oCSV.CSVImp_Art = Class_CSV_Import.eCSVImp.WPHistKurse Then
            If oCSV.CSV_Einlesen_WPHistKurse(Datei) = False Then
                Exit Sub
            End If
        End If
        Result = M_Prog.eAenderArt.OK
        ' Hiding ends the modal ShowDialog in Aufruf without disposing the form, so the caller can
        ' still read Result.
        Hide()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Defaults to Abbruch and becomes OK only after a successful import.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    Private Sub but_Schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Schliessen.Click
        Result = M_Prog.eAenderArt.Abbruch
        Close()
    End Sub

End Class
