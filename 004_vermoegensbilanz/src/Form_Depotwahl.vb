''' <summary>
''' Dialog that lists the current customer's contracts of one fixed contract type, each shown as
''' contract number plus partner firm with the owner's name, and lets the user pick one. The
''' constructor builds the list columns and loads the rows at once, optionally leaving out one
''' contract ID. OK or a double-click stores the chosen row's Guid and display text and hides the
''' form, while cancel clears the ID. Because the form is hidden rather than closed, the caller can
''' still read GET_Result, GET_ID_DP and sDepot afterwards.
''' </summary>
Public Class Form_Depotwahl

    Private ID_DP As System.Guid
    Public sDepot As String
    ''' <summary>
    ''' Stays Abbruch unless the OK path succeeds, so any other way out reports cancel.
    ''' </summary>
    Private Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    Private oForm As Class_Fenster

    Friend ReadOnly Property GET_Result() As M_Prog.eAenderArt
        Get
            GET_Result = Result
        End Get
    End Property
    Public ReadOnly Property GET_ID_DP() As System.Guid
        Get
            GET_ID_DP = ID_DP
        End Get
    End Property

    Sub New(ByVal OhneDepotID As System.Guid)

        ' Initialisieren Sie Fensterinstanz
        oForm = New Class_Fenster(Me)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Columns are created before loading so each row's two texts land under Depot and
        ' Depotinhaber.
        Call Liv_Einrichten()
        Call Daten_Laden(OhneDepotID)

    End Sub
    Private Sub Form_Depotwahl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fenster-einblenden
        oForm.FensAnim(Class_Fenster.FensAnimArt.EINBLENDEN, Class_Fenster.FensAnimEffekt.DIMMEN _
            , Class_Fenster.FensAnimRichtung.N, 300)
    End Sub
    Private Sub Liv_Einrichten()
        With ListView1
            .View = View.Details
            .AllowColumnReorder = True
            .FullRowSelect = True
            .Items.Clear()
            .Columns.Add("Depot", 200, HorizontalAlignment.Left)
            .Columns.Add("Depotinhaber", 155, HorizontalAlignment.Left)
        End With
    End Sub
    Private Sub Daten_Laden(ByVal ohneDepotID As System.Guid)

        Dim ComD As OleDb.OleDbCommand
        Dim DataR As OleDb.OleDbDataReader
        Dim listItem As ListViewItem
        Dim sSQL As String = " SELECT " & _
                             " Vertrag.ID, Vertrag.byt_Vertragseigner, Vertrag.txt_Vertragsart2 AS KundenName, " & _
                             " Vertrag.txt_Vertragsnummer + ' ' + Vertragspartner.txt_Firma1 AS Depot " & _
                             " FROM  (Vertrag INNER JOIN  " & _
                             "  Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID)  " & _
                             " WHERE  (Vertrag.lon_VArt=702010001)" & _
                             " AND (Vertrag.ID__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}}) "

        ' Guid.Empty means nothing is excluded; any other ID drops that contract from the list.
        If ohneDepotID <> Guid.Empty Then
            sSQL = sSQL & " AND (Vertrag.ID <> {Guid {" & ohneDepotID.ToString & "}})"
        End If
        ComD = New OleDb.OleDbCommand(sSQL, M_Prog.oDB.Conn)
        DataR = Nothing

        Try
            ListView1.Items.Clear()
            If Not M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Open()
            ' CloseConnection shuts the connection when the reader closes; the Finally block also
            ' closes it if the failure happens before a reader exists.
            DataR = ComD.ExecuteReader(CommandBehavior.CloseConnection)
            Do While DataR.Read
                listItem = New ListViewItem(DataR("Depot").ToString)
                ' The owner number must fit in a Byte; a failing conversion ends the loop in the
                ' Catch with only the rows read so far.
                listItem.SubItems.Add(M_Prog.oPersonen.Get_Name(CByte(DataR("byt_Vertragseigner"))))
                ' The contract ID kept here is read back as a Guid when OK is pressed.
                listItem.Tag = DataR("ID")
                Me.ListView1.Items.Add(listItem)
            Loop

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Depotwahl > Daten_Laden")
        Finally
            If DataR IsNot Nothing Then DataR.Close()
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try
        Me.ListView1.Focus()
    End Sub
    Private Sub but_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Dim objLIT As ListViewItem

        ' Only when this check returns True are the ID and text taken; otherwise the form stays
        ' open with Result set to Abbruch.
        If oForm.ZeileGewaehlt(ListView1, ID_DP) Then
            Result = M_Prog.eAenderArt.OK
            objLIT = ListView1.SelectedItems(0)
            ID_DP = CType(objLIT.Tag, Guid)
            ' A row "V1 Bank" owned by "Owner" gives "V1 Bank (Owner)".
            sDepot = ListView1.SelectedItems(0).SubItems(0).Text & _
                    " (" & ListView1.SelectedItems(0).SubItems(1).Text & ")"
            Me.Hide()
        Else
            Result = M_Prog.eAenderArt.Abbruch
        End If

    End Sub
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        ' A double-click goes through the same selection check as OK.
        but_OK_Click(sender, e)
    End Sub
    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = M_Prog.eAenderArt.Abbruch
        ' Only the ID is reset; sDepot keeps any earlier value.
        ID_DP = Guid.Empty
        Me.Hide()
    End Sub
End Class
