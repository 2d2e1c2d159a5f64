' Shows a modal dialog for a fund savings plan contract, and sets it up according to the requested
' change mode. Aufruf is the entry point: it stores the IDs and mode, fills the combo lists, reads
' the contract and depot data, binds the sales grid, calculates the totals and returns, locks
' controls, and finally calls ShowDialog. Once the window is visible, the Shown handler acts on
' the mode by closing, dissolving or deleting, and opens the securities database read-only. The
' Start flag stays True while this setup runs, and the embedded Form_Wertpapierdaten sub-form is
' locked alongside the main controls.
Partial Public Class Form_Fondssparen
    Inherits System.Windows.Forms.Form

    Dim FormNr As Integer = 15
    Dim oForm As New Class_Fenster(Me)
    Dim oFS As New Class_Fondssparen
    Dim odbWP As New DB.Class_DB_Access
    Dim fWPDaten As New Form_Wertpapierdaten
    ''' <summary>
    ''' Raised only while Listenladen fills comiVerwendung from the list table.
    ''' </summary>
    Dim bListenLaden As Boolean = False
    ''' <summary>
    ''' Becomes 1 when a new plan is created from a fund that was already chosen, that is, when ID_
    ''' is not empty.
    ''' </summary>
    Dim ActionTODO As Integer = 0
    Dim Start As Boolean = True
    Dim LandNr As Integer = 0
    ''' <summary>
    ''' When True, the Shown handler sets Result to Abbruch and hides the form.
    ''' </summary>
    Dim FormSchliessen As Boolean = False

    Public Sub New()
        InitializeComponent()
        oForm.FormStarten()
        Text = " Fondssparen"
        SetGradientToLabel(lbl_Uebs, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
        lbl_Uebs.ForeColor = Color.White
        oForm.ForSmallScreens(True)
    End Sub

    ''' <summary>
    ''' Returns only after the dialog closes, because ShowDialog is its last step. A non-empty
    ''' sDepotID must be a valid Guid string, otherwise New Guid throws.
    ''' </summary>
    Friend Sub Aufruf(ByVal ID_ As Guid, ByVal ID_Vertrag_ As Guid, ByVal AenderArt_ As eAenderArt, ByVal DialogSeite As Byte, ByVal Absender_ As eAbsender, Optional ByVal sDepotID As String = "")
        ID_Vertrag = ID_Vertrag_
        If sDepotID <> "" Then IDDepot = New Guid(sDepotID)
        ' bei Neuanlage ist ID_ der im Depot gewählte Fonds (Form_WPNeu), den der Sparplan übernimmt
        If AenderArt_ = eAenderArt.Neu AndAlso ID_ <> Guid.Empty Then ActionTODO = 1
        AenderArt = AenderArt_
        Absender = Absender_

        oFS.oWP.WPArt1 = 2
        Form_Wertpapierdaten()
        Listenladen()
        Daten_lesen(ID_Vertrag, ID_)
        DepotDatenLesen()

        ' Purpose 3 narrows the combo from 240 to 190 pixels to make room for the visible details
        ' button.
        If oFS.oVermVerb.Verwendung = 3 Then
            comiVerwendung.Width = 190
            but_VwzDetails.Visible = True
        Else
            comiVerwendung.Width = 240
            but_VwzDetails.Visible = False
        End If

        'hat der Vertrag solche, dann Änderung deaktiviert
        Dim DepotVerwendung As Object = Class_DBCmd.DB_Scalar("SELECT byt_Verwendung FROM (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) WHERE Vertrag.ID = {Guid {" & IDDepot.ToString & "}}", oDB.Conn)
        If IsNumeric(DepotVerwendung) AndAlso DepotVerwendung > 0 Then
            comiVerwendung.Enabled = False
            but_VwzDetails.Enabled = False
        End If

        EAsInDGVanzeigen()

        ' Sales are bound before the grid is set up and before the totals, yield and return are
        ' calculated from them. The grid gets its window first: Mono builds the columns anew when
        ' the window is made, and the set-up (and the ID column read by change/delete) would be lost.
        Dim Fenster As IntPtr = DGV_V.Handle
        DGV_V.DataSource = oFS.oTVerkaeufe.Get_DT
        DGV_V_einrichten()
        GesamtbetragRechnen()
        ErtragBerechnen()
        RenditeBerechnen()
        ErtragRechnen()

        UeberschriftSetzen()

        If JN_Kreditsicherheit Then lbl_KreditSicherheit.Visible = True Else lbl_KreditSicherheit.Visible = False

        '******************************************************
        If AenderArt = eAenderArt.Aendern Then
            Text &= " | ändern"
        End If
        '******************************************************
        If AenderArt = eAenderArt.Anzeigen Then
            Text &= " | anzeigen"
        End If
        '******************************************************
        If AenderArt = eAenderArt.AnzeigenAendern Then
            Text &= " | anzeigen"
        End If
        '******************************************************

        If AenderArt = eAenderArt.Loeschen Then
            Text &= " | löschen"
        End If

        If chk_KontoAufgeloest.Checked Then
            lbl_Uebs.Text &= "  | ausgebucht"
        End If

        ' The delete button is hidden because the Shown handler calls its click handler directly
        ' in this mode.
        If AenderArt = eAenderArt.Loeschen Then
            but_loeschen.Visible = False
            lbl_LoeschFrage.Visible = True
            oForm.ControlsSperren(True)
        End If

        '******************************************************
        If AenderArt = eAenderArt.Anzeigen Then
            but_loeschen.Visible = False
            but_ok.Visible = False
            oForm.ControlsSperren(True)
        End If

        '******************************************************
        If AenderArt = eAenderArt.Aendern Then

        End If


        ' The checkbox is re-enabled after ControlsSperren(True); swapping these steps would leave
        ' it locked as well. Buttons on the embedded sub-form are disabled separately.
        If chk_KontoAufgeloest.Checked Then
            'aufgelöste Konto: nichts mehr ändern
            but_KontoAufloesen.Visible = False
            lbl_Uebs.ForeColor = Color.DarkRed
            oForm.ControlsSperren(True)
            fWPDaten.oForm.ControlsSperren(True)
            chk_KontoAufgeloest.Enabled = True
            but_Neu.Enabled = False
            but_aendern.Enabled = False
            but_LoeschenDGVR.Enabled = False
            but_rechnerDepotstand.Enabled = False
            With fWPDaten
                .but_WPBezeichnung_aendern.Enabled = False
                .but_ZwiAbl_textvorkurs.Enabled = False
                .but_ZwiAbl_WPInfo.Enabled = False
                .but_wwwWokalMuster.Enabled = False
                .but_VorlageWaehlen2.Enabled = False
                .but_VorlageAnlegen2.Enabled = False
                .but_VorlageInfoWaehlen.Enabled = False
                .but_VorlageInfoAnlegen.Enabled = False
            End With
        End If

        TabControl1.SelectedIndex = 0

        ' These fields of the sub-form are locked in every mode, not only for closed accounts.
        With fWPDaten
            .txt_KennNr.TabStop = False
            .txt_Bezeichnung.Enabled = False
            .comzWaehrung.Enabled = False
            .comiWPArt.Enabled = False
            .oForm.ControlsPanelSperren(.GroupControlSonstiges.Controls, True)
            .oForm.ControlsPanelSperren(.GroupZinsenAnleihe.Controls, True)
            .oForm.ControlsPanelSperren(.GroupErtragFonds.Controls, True)
            .Rad_ausschuettend.Visible = False
            .Rad_thesaurierend.Visible = False
        End With

        Start = False

        ShowDialog()
    End Sub
    ''' <summary>
    ''' Fills the purpose combo, then appends the customer's distinct portfolio names from contracts
    ''' that are not deleted to Com_Portfolio. The connection is opened only if it is not already
    ''' open, and Finally closes it whenever it is open, even if the read throws.
    ''' </summary>
    Private Sub Listenladen()
        bListenLaden = True
        Dim oList As New cListen
        oList.FuellenAusDB()
        oList.ComboFuellen_Listen(comiVerwendung, "Anlagezweck", True)
        oList = Nothing
        bListenLaden = False


        ' The customer Guid is placed inside the SQL text in the {Guid {...}} literal form, and
        ' DISTINCT keeps each portfolio name once.
        Dim sSQL As String = " SELECT DISTINCT txt_Portfolio " & _
            " FROM (DetailWertpapier INNER JOIN Vertrag ON DetailWertpapier.ID = Vertrag.ID__Vertragsdetails) " & _
            " WHERE Vertrag.ID__idKunde = {Guid {" & IDKunde.ToString & "}} AND Vertrag.jn__geloescht=False "


        Dim myCommand As New OleDb.OleDbCommand(sSQL, oDB.Conn)
        Dim reader As OleDb.OleDbDataReader

        Try

            If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()
            reader = myCommand.ExecuteReader()

            Using reader
                Do While reader.Read()
                    Com_Portfolio.Items.Add(reader.Item("txt_portfolio"))
                Loop
            End Using

        Finally
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try

    End Sub
    Private Sub Form_Fondssparen_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim res As DialogResult
        If Not InformationsseitenAnzeigen Then TabControl1.TabPages.Remove(TabPageInformationen)
        If FormSchliessen Then
            Result = eAenderArt.Abbruch
            Hide()
        End If
        ' Because of the colon, Me.Close belongs to the inner Then, so the form closes only when a
        ' new plan has no depot.
        If AenderArt = eAenderArt.Neu Then If IDDepot = Guid.Empty Then res = MessageBox.Show("Es wurde noch kein Wertpapierdepot angelegt. " & vbCrLf & "Vor der Erfassung eines Wertpapiers, das im Depot einer Bank verwahrt wird, muss das Depot erfasst werden. " & vbCrLf & "Bitte erfassen Sie jetzt ein Wertpapierdepot", "Kein Depot vorhanden", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : Me.Close()
        If AenderArt = eAenderArt.Abbruch Then Me.Hide()
        ' The handlers are called with Nothing as sender and e, so they must not depend on either
        ' argument.
        If AenderArt = eAenderArt.aufloesen Then but_KontoAufloesen_Click(Nothing, Nothing)
        If AenderArt = eAenderArt.Loeschen Then but_loeschen_Click(Nothing, Nothing)

        ' A nonzero return shows the error text from HatFehler, but the form stays open.
        If odbWP.InitDBnurLesen("vbdaten.mdb", oDBank.DBPfad, "") <> 0 Then MessageBox.Show(odbWP.HatFehler & vbCrLf & vbCrLf & "Die Wertpapierdatenbank steht nicht zur Verfügung.", "Es ist ein Fehler aufgetreten", MessageBoxButtons.OK, MessageBoxIcon.Error)


        ' Clears any row selection the grid made while binding, so that no sale appears selected
        ' at first.
        Dim Zeile As DataGridViewRow
        For Each Zeile In DGV_V.Rows
            Zeile.Selected = False
        Next Zeile

        Start = False
    End Sub
End Class
