Option Explicit On
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraNavBar
Imports System.Data.OleDb
Partial Public Class Form_Versicherung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays Abbruch until something sets another result.
    ''' </summary>
    Private Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    Private FormNr As Long = 23 ' wird zum lesen eines neuen ständWert benötigt
    ' neue Klasse instanzieren
    Private oForm As Class_Fenster = New Class_Fenster(Me)
    Private oVers As Class_Versicherung = New Class_Versicherung
    Private oTDeckung As Class_DBTabelle = New Class_DBTabelle("Versicherung", M_Prog.oDB.Conn)
    Private otRisiken As Class_DBTabelle = New Class_DBTabelle("VersRisiko", M_Prog.oDB.Conn)
    Private Start As Boolean = True
    Private sArt As String = ""
    Private jnKatEinlesen As Boolean = False
    Private jnBezEinlesen As Boolean = False
    ''' <summary>
    ''' Taken once when the form object is created.
    ''' </summary>
    Private TimeStamp As Date = Now
    Private jnDeckungGeaendert As Boolean = False
    Private AusgKategorieBeiNeuanlage As String = String.Empty
    Private jnPauschal As Boolean = False
    Private VertragBeiFormStartVerlaengert As Boolean = False

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oForm.FormStarten()

        SetGradientToLabel(lbl_Uebs, Color.FromArgb(255, 245, 245, 245), Color.FromArgb(255, 213, 213, 213), 90)
        StartValidierung()

        oForm.ForSmallScreens(True)
    End Sub

    Friend Sub AufrufNeu(ByVal Absender_ As M_Prog.eAbsender, ByVal Kategorie As String, ByVal Art As String, ByVal VNr_ As Long)
        '
        Me.Text = Me.Text & " | Neuanlage"
        AenderArt = M_Prog.eAenderArt.Neu
        Absender = Absender_
        VNr = VNr_
        AusgKategorieBeiNeuanlage = Kategorie
        Me.sArt = Art

        '
        StartValidierung()
        ListenLaden()
        DatenLesen()
        ' Risks are created before coverage and risks are read, so the new rows are already in the
        ' table that gets bound to the grid.
        RisikenNeuAnlegen(VNr, Me.IDHauptversicherung)
        DeckungLesen()
        RisikenLesen(Me.IDHauptversicherung)
        ' The grid is bound only after all risk rows are loaded. Mono's grid binds anew when its
        ' window is made, dropping the columns set up below, so the window is made first.
        Dim Fenster As IntPtr = DGV_R.Handle
        DGV_R.DataSource = otRisiken.Get_DT
        DGV_Risiken_einrichten()

        '
        DialogSeite = 0
        but_loeschen.Visible = False

        'Vertragsart aus VNR lesen'
        Dim objVertragsArt As Object = Class_DBCmd.DB_Scalar("SELECT txt_VBezeichnung From VNr WHERE lon_VNR=" & VNr.ToString, M_Prog.oDB.Conn)
        ' The label is only set when a VNr row exists.
        If Not IsNothing(objVertragsArt) Then
            lbl_VertragsArt.Text = objVertragsArt.ToString
        End If
        'BEZEICHNUNG_Textbox VORBELEGEN
        txtsVBezeichnung.Text = Convert.ToString(objVertragsArt)

        ' For this VNr the designation read from the VNr table is discarded and the field starts
        ' empty.
        If VNr = 699990000 Then 'VNr 699990000  enthält Mischvertrag'
            txtsVBezeichnung.Text = ""
        End If

        Me.GroupControlVersicherung.Text = Convert.ToString(objVertragsArt)
        Je_nach_Art_einrichten()
        'NEU Tabpage Informationen noch versteckt'
        Me.TabControl1.TabPages.Remove(Me.TabPageInformationen)

        ' ShowDialog blocks until the form closes, so all setup has to come before it.
        Me.ShowDialog()
    End Sub

    Friend Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As M_Prog.eAenderArt, ByVal DialogSeite_ As Byte, _
                      ByVal Absender_ As M_Prog.eAbsender)
        ID_Vertrag = ID_
        AenderArt = AenderArt_
        DialogSeite = DialogSeite_
        Absender = Absender_

        StartValidierung()
        ListenLaden()
        DatenLesen()
        DeckungLesen()
        ' Risks of every coverage row are gathered into the same table before it is bound once
        ' below.
        For Each row As DataRow In oTDeckung.Get_DT.Rows
            RisikenLesen(CType(row.Item("ID"), Guid))
        Next
        ' Mono's grid binds anew when its window is made, dropping the columns set up below, so the
        ' window is made first.
        Dim Fenster As IntPtr = DGV_R.Handle
        DGV_R.DataSource = otRisiken.Get_DT
        DGV_Risiken_einrichten()
        EAsInDGVanzeigen()
        EAsInDGV_E_anzeigen()
        '
        Me.Text = "Versicherung"
        If AenderArt = M_Prog.eAenderArt.Aendern Then Me.Text = Me.Text & " | ändern"
        If AenderArt = M_Prog.eAenderArt.Anzeigen Then Me.Text = Me.Text & " | anzeigen"
        If AenderArt = M_Prog.eAenderArt.AnzeigenAendern Then Me.Text = Me.Text & " | anzeigen"
        If AenderArt = M_Prog.eAenderArt.Loeschen Then Me.Text = Me.Text & " | LÖSCHEN"
        Me.lbl_Uebs.Text = " " & Me.txtsVBezeichnung.Text & " | " & Me.lbl_Vertragspartner.Text
        If Absender = M_Prog.eAbsender.Vertrag Then Me.TabControl1.SelectedIndex = 0
        If Absender = M_Prog.eAbsender.Einnahme Then Me.TabControl1.SelectedIndex = 3
        If Absender = M_Prog.eAbsender.Ausgabe Then Me.TabControl1.SelectedIndex = 2

        '
        If AenderArt = M_Prog.eAenderArt.Loeschen Then
            Me.but_loeschen.Visible = False
            Me.lbl_LoeschFrage.Visible = True
            ' The selection button is disabled separately from the locked controls.
            oForm.ControlsSperren(True)
            Me.but_WahlNeu.Enabled = False
            ' In delete mode the focus starts on cancelling, not on a confirming button.
            Me.ActiveControl = Me.but_Abbrechen
        End If
        '
        If AenderArt = M_Prog.eAenderArt.Anzeigen Then
            Me.but_loeschen.Visible = False
            Me.but_OK.Visible = False
            oForm.ControlsSperren(True)
            Me.but_WahlNeu.Enabled = False
        End If
        '
        If AenderArt = M_Prog.eAenderArt.AnzeigenAendern Then
            Me.but_loeschen.Visible = False
            Me.but_OK.Visible = False
            oForm.ControlsSperren(True)
            Me.but_WahlNeu.Enabled = False
            ' The mode is lowered to Anzeigen after the controls are locked, so the renewal block
            ' below does not run and later code treats the dialog as plain display.
            AenderArt = M_Prog.eAenderArt.Anzeigen
        End If

        'Wenn beim Start des Formulares der Vertrag verlängert wurde'
        If AenderArt = M_Prog.eAenderArt.Aendern Then

            'STE zurücksetzen'
            oForm.STEtoTag()


            'Kündigungsdaten setzen'
            Dim onew = New Class_Vertrag
            Dim VL As Date
            ' The calculation reads the Tag values, not the visible text, so it works on the
            ' stored state of the contract.
            onew.Kuendigungsdaten_setzen(CDate(Me.txtdVertragsende.Tag), Me.chk_autoVerlg.Checked, Me.comsKueMoeglZum.Text.Trim, CInt(Me.txtbKuendigungsfristMon.Tag), CDate(Me.txtdKuendFruehestens.Tag), CDate(Me.txtdgekuendigtAm.Tag), CDate(Me.txtdgekuendigtZum.Tag))
            VL = onew.Verlaengerung ' Berechnung des neune Vertragsende anstoßen

            ' Date.MinValue means no renewal was computed; only then are the end date and matching
            ' entries changed.
            If VL > Date.MinValue Then

                'Neues Vertragsende eintragen'
                Me.txtdVertragsende.Text = CDate(VL).ToShortDateString

                'wenn einmalige E_As und Tilgungen vorhanden sind Kalkulationsende anpassen'
                For Each o As cEinAus In oVers.ListEinAus
                    ' Entries marked for deletion or LN, and entries with EinAus set, keep their
                    ' end date.
                    If o.Aenderart_EA = M_Prog.eAenderArt.Loeschen Then
                        'nix'
                    ElseIf o.Aenderart_EA = M_Prog.eAenderArt.LN Then
                        'nix'
                    ElseIf o.EinAus = True Then
                        'nix'
                    ElseIf o.Bis = Me.txtdVertragsende.Tag Then
                        'Einmalige EA oder Tilgung anpasse'
                        o.Bis = VL
                    End If

                Next

                ' The grid is rebuilt because the Bis values of the listed entries may have
                ' changed.
                EAsInDGVanzeigen()

                ' Records that the contract was renewed while the form opened.
                VertragBeiFormStartVerlaengert = True

            End If
            onew = Nothing

        End If


        ' The Informationen tab is removed in this path as well, after the start tab was chosen.
        Me.TabControl1.TabPages.Remove(Me.TabPageInformationen)
        Je_nach_Art_einrichten()
        ' ShowDialog blocks until the form closes, so all setup has to come before it.
        Me.ShowDialog()
    End Sub

End Class
