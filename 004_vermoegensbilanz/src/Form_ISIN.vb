''' <summary>
''' Dialog that asks for a replacement ISIN, checks it and reports the outcome through Result and
''' ISIN_Neu (also readable as get_ISIN). The caller builds it with the security's ID and old ISIN,
''' shows it, then reads Result. Both buttons only hide the form, so those fields stay readable
''' afterwards.
''' </summary>
Public Class Form_ISIN
    Private ID_WP As Guid
    Private ISIN_alt As String
    ''' <summary>
    ''' Starts as Abbruch, so closing the dialog without OK counts as a cancel.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch 'Ergebnis

    Public ISIN_Neu As String
    Public ReadOnly Property get_ISIN() As String
        Get
            Return ISIN_Neu
        End Get

    End Property
    Public Sub New(ByVal ID_WP1 As Guid, ByVal ISIN_alt As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        lbl_ISINALT.Text = ISIN_alt
        ID_WP = ID_WP1

    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Dim check As New Class_Pruefziffern
        If TxtsISIN.Text <> "" Then
            ' Runs before the blank check, so whitespace-only input reaches the checksum test
            ' first.
            If Not check.isISINok(TxtsISIN.Text) Then
                Class_Fehler.Validierungsfehler(TxtsISIN, 1, "neue ISIN", "ungültige ISIN")
                Exit Sub
            End If
        End If

        If Trim(TxtsISIN.Text) = "" Then
            Class_Fehler.Validierungsfehler(TxtsISIN, 1, "neue ISIN", "kein Eintrag") : Exit Sub
        End If
        If TxtsISIN.Text = lbl_ISINALT.Text Then Class_Fehler.Validierungsfehler(TxtsISIN, 1, "neue ISIN", "neue ISIN = alte ISIN") : Exit Sub
        ' Stores the trimmed text; Result becomes OK only after every check has passed.
        ISIN_Neu = Trim(TxtsISIN.Text) : Result = M_Prog.eAenderArt.OK
        Me.Hide()
    End Sub
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = M_Prog.eAenderArt.Abbruch
        Me.Hide()
    End Sub
End Class
