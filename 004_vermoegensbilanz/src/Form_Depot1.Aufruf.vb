' Opens the securities-depot dialog modally, either to create a new depot or to show, edit or
' delete an existing contract. The constructor builds the window helper and depot object and
' styles the header panel. Each entry point then sets the change mode and sender, loads data and
' lists, and chooses which toolbar buttons and tab are active. It finally clears Start and calls
' ShowDialog, so all setup must happen before that call.
Option Strict On
Partial Public Class Form_Depot1
    Inherits System.Windows.Forms.Form

    Sub New()

        ' Dieser Aufruf ist für Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oForm = New Class_Fenster(Me)
        oDepot = New class_Depot
        ' FormStarten can only run here, after oForm has been built from Me just above.
        Me.oForm.FormStarten() ' immer

        Me.Text = " Wertpapierdepot"

        ' The header label mirrors the window title; the entry points append a mode suffix to
        ' Me.Text and copy it again.
        LabelUEBS.Text = Me.Text

        Call M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)

        Call oForm.ForSmallScreens(True)
    End Sub

    Friend Sub AufrufNEU(ByVal Absender_ As M_Prog.eAbsender, ByVal Kategorie As String, ByVal Art As String)
        Me.Text = Me.Text & " | Neuanlage"
        LabelUEBS.Text = Me.Text

        AenderArt = M_Prog.eAenderArt.Neu
        Absender = Absender_

        Call DatenLesen()

        Call Listenladen()

        ' Vorgabewerte aus den Einstellungen übernehmen
        Call Service.Vertragseigner_Voreinstellung(comiVertragseigner)

        ' ### Schalter sperren
        TSB_Depotdaten.Enabled = True
        ' For a new depot only the depot-data toolbar button stays enabled, so the dialog starts
        ' on the depot tab alone.
        TSB_WP_GV.Enabled = False ' Wertpapiere und Gewinn/Verlust
        TSB_DPPFWahl.Enabled = False ' Depotauswertung
        TSB_Dokumente.Enabled = False
        TSB_Homebanking.Enabled = False
        TSB_Cashkonto.Enabled = False
        TSB_Depotauswertung.Enabled = False
        but_Kurse.Visible = False

        TabControl1.SelectTab(TabPageDepot)
        ' ### Schalter sperren
        but_loeschen.Visible = False

        Tdepots_Fportfolios = True
        PortfolioName = ""
        SDepotName = ""
        SDepotNameLang = ""
        ' Depots is reset to a single entry holding the current ID_Vertrag.
        ReDim Depots(0)
        Depots(0) = ID_Vertrag
        PanelUEBS.Visible = True
        Start = False
        ' ShowDialog blocks until the dialog closes, so every field and control must be set before
        ' this line.
        Me.ShowDialog()
    End Sub

    Friend Sub Aufruf(ByVal ID_ As Guid, ByVal ID_Vertrag_ As Guid, ByVal AenderArt_ As M_Prog.eAenderArt, ByVal DialogSeite As Byte, ByVal Absender_ As M_Prog.eAbsender)
        ID_Vertrag = ID_Vertrag_

        AenderArt = AenderArt_
        Absender = Absender_

        ' Dissolving is turned into either deleting or cancelling: OK gives Loeschen and Cancel
        ' gives Abbruch. The later mode checks therefore never see aufloesen.
        If AenderArt = M_Prog.eAenderArt.aufloesen Then
            Dim Result As windows.Forms.DialogResult
            'MessageBox anzeigen
            Result = MessageBox.Show(Text:="Wertpapierdepots können nicht aufgelöst, sondern nur komplett gelöscht werden." & vbNewLine & "Weiter?", _
                                                      caption:="Auflösen - Löschen", _
                                                      buttons:=MessageBoxButtons.OKCancel, _
                                                      icon:=MessageBoxIcon.Information)

            If Result = windows.Forms.DialogResult.Cancel Then
                AenderArt = M_Prog.eAenderArt.Abbruch
            Else
                AenderArt = M_Prog.eAenderArt.Loeschen
            End If
        End If

        Call Listenladen()

        Call DatenLesen()

        ReDim Depots(0)
        Depots(0) = ID_Vertrag
        Tdepots_Fportfolios = True
        PortfolioName = ""
        SDepotName = ""

        If AenderArt = M_Prog.eAenderArt.Loeschen Then
            Me.Text = Me.Text & " | löschen"
            LabelUEBS.Text = Me.Text
        End If

        ' The title is built from the contract number, the partner label and the owner's trimmed
        ' name. It depends on DatenLesen having already filled these values.
        Me.SDepotName = " Wertpapierdepot  " & txt_Vertragsnummer.Text & " " & lbl_Vertragspartner.Text & " - " & Trim(M_Prog.oPersonen.Get_Name(oDepot.oVertrag.Vertragseigner))

        SDepotNameLang = SDepotName

        LabelUEBS.Text = Me.Text

        If AenderArt = M_Prog.eAenderArt.Loeschen Then
            but_loeschen.Visible = False
            lbl_LoeschFrage.Visible = True
            Call oForm.ControlsSperren(True) ' sperren
            but_wahlNeu.Enabled = False
        End If
        ' Display mode also hides OK and locks the controls, so nothing can be saved.
        If AenderArt = M_Prog.eAenderArt.Anzeigen Then ' Anzeige
            but_loeschen.Visible = False
            but_ok.Visible = False
            Call oForm.ControlsSperren(True) ' sperren
            but_wahlNeu.Enabled = False
        End If
        If AenderArt = M_Prog.eAenderArt.Aendern Then
        End If

        If JN_Kreditsicherheit Then
            lbl_KreditSicherheit.Visible = True
        Else
            lbl_KreditSicherheit.Visible = False
        End If

        ' DialogSeite 1 opens the depot tab, and any other value opens the securities and
        ' gain/loss tab. The toolbar button for the page being shown is disabled.
        If DialogSeite = 1 Then
            TSB_Depotdaten.Enabled = False ' ### Schalter sperren
            TabControl1.SelectTab(TabPageDepot)
        Else
            TSB_WP_GV.Enabled = False ' ### Schalter sperren
            TabControl1.SelectTab(TabPageWP_GV)
        End If
        Call Daten_laden_WP(0)
        PanelUEBS.Visible = True

        Start = False
        Me.ShowDialog()
    End Sub

End Class
