''' <summary>
''' Shows the details of one current-account transaction in labels, turns negative amount and
''' balance values red as their text changes, and looks up the bank name for the shown bank code in
''' the local database on request. The OK button only closes the form.
''' </summary>
Public Class Form_Giro_Umsatz

    'Steuerelemente:
    '---------------------------------------------------------
    ' True   lbl_Buchungsdatum
    ' True   lbl_Valuta
    ' True   lbl_Betrag
    ' True   lbl_Saldo
    ' True   lbl_Waehrung
    ' True   lbl_Vorgang
    ' True   lbl_Verwendungszweck
    ' True   lbl_Sonstiges
    ' True   lbl_Beguenstigter
    ' True   lbl_Konto
    ' True   lbl_BLZ
    ' False  lbl_Kategorie


    Private Sub but_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click

        Me.Close()

    End Sub


    ''' <summary>
    ''' Red is set only when the text is numeric and below zero; the colour is never reset, so a
    ''' later non-negative value stays red.
    ''' </summary>
    Private Sub lbl_Saldo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_Saldo.TextChanged
        If IsNumeric(lbl_Saldo.Text) Then
            If lbl_Saldo.Text < 0 Then
                lbl_Saldo.ForeColor = Drawing.Color.Red
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the balance label, applied to the amount.
    ''' </summary>
    Private Sub lbl_Betrag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_Betrag.TextChanged
        If IsNumeric(lbl_Betrag.Text) Then
            If lbl_Betrag.Text < 0 Then
                lbl_Betrag.ForeColor = Drawing.Color.Red
            End If
        End If
    End Sub

    Private Sub but_BLZ_Klartext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_BLZ_Klartext.Click

        Try


            Dim DB As New DB.Class_DB_Access

            ' A positive return is treated as failure: the error is reported and the lookup is
            ' skipped.
            If DB.InitDBnurLesen("vbdaten.mdb", oDBank.DBPfad, "") > 0 Then

                ' Fehlerbehandlung:
                Class_Fehler.Fehler(DB.HatFehler)
                Exit Sub

            End If

            Try
            If lbl_BLZ.Text <> "" Then

                Dim rValue As Object
                Dim blz As Long

                ' Parsing to Long lets only a numeric code into the SQL text; for example, "
                ' 10020030 " is trimmed and queried as 10020030, while non-numeric text leaves the
                ' name label unchanged.
                If Long.TryParse(lbl_BLZ.Text.Trim, blz) Then
                    rValue = Class_DBCmd.DB_Scalar("SELECT Bezeichnung FROM KI WHERE Bankleitzahl=" & blz.ToString, DB.Conn)

                    If Not rValue Is Nothing Then
                        LabelBLZKlartext.Text = rValue.ToString
                    End If
                End If


            End If
            Finally
                ' The connection is closed even when the query throws; the exception then reaches
                ' the outer handler and is shown as a message.
                DB.Conn.Close()
            End Try

            ' *********************************************************
            ' Datenbank schließen:
            ' *********************************************************
            DB = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
End Class
