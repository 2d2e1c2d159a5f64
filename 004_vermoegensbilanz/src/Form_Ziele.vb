Imports System.Data.OleDb

''' <summary>
''' Die Sparziele des Kunden: jeder Vermögenswert mit Verwendung 3 (Ziel) mit Zieltext,
''' Zielbetrag, Zieldatum, heutigem Wert und dem erreichten Anteil. Art 1: Seite "Ziele",
''' 2: Seite der Analyse-Strategie, 4: eigenes Fenster neben der Analyse.
''' </summary>
Public Class Form_Ziele

    Public Sub New(ByVal Art As Byte)
        InitializeComponent()
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
        Select Case Art
            Case 2 : lbl_Uebs.Text = "Strategie: Ihre Ziele"
            Case 4 : lbl_Uebs.Text = "Ihre Ziele" : Me.StartPosition = FormStartPosition.CenterScreen
            Case Else : lbl_Uebs.Text = "Ziele"
        End Select
        Ziele_lesen()
    End Sub

    Private Sub Ziele_lesen()
        Dim dt As New DataTable
        Try
            Dim cmd As New OleDbCommand("SELECT txt_VerwendungText AS Ziel, txt_Bezeichnung AS Vermoegenswert, wae_Verw_ZielBetrag AS Zielbetrag, " & _
                " dat_Verw_ZielDatum AS Zieldatum, wae_WertAktuell AS Wert FROM VermVerb " & _
                " WHERE ID__idKunde = ? AND byt_Verwendung = 3 ORDER BY dat_Verw_ZielDatum", M_Prog.oDB.Conn)
            cmd.Parameters.Add("@idKunde", OleDbType.Guid).Value = M_Prog.IDKunde
            Dim DA As New OleDbDataAdapter(cmd)
            DA.Fill(dt)
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Ziele > Ziele_lesen")
        Finally
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try

        dt.Columns.Add("erreicht", GetType(Double))
        For Each row As DataRow In dt.Rows
            If IsNumeric(row("Zielbetrag")) AndAlso IsNumeric(row("Wert")) AndAlso CDbl(row("Zielbetrag")) > 0 Then
                row("erreicht") = CDbl(row("Wert")) / CDbl(row("Zielbetrag"))
            End If
        Next

        ' Mono's grid binds anew when its window is made, dropping the formats and heading set
        ' below, so the window is made first.
        Dim Fenster As IntPtr = DGV.Handle
        DGV.DataSource = dt
        DGV.Columns("Zielbetrag").DefaultCellStyle.Format = "n"
        DGV.Columns("Wert").DefaultCellStyle.Format = "n"
        DGV.Columns("Zieldatum").DefaultCellStyle.Format = "d"
        DGV.Columns("erreicht").DefaultCellStyle.Format = "p"
        DGV.Columns("Vermoegenswert").HeaderText = "Vermögenswert"
    End Sub

End Class
