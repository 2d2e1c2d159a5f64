' Derives display values for a building-savings contract form: yield, minimum balance, standard
' savings rate, loan rate, closing fee and earliest allocation date. Each calculation checks that
' its text boxes parse, then writes a formatted result to a label, and the fields' validation
' events trigger it. Four of the calculations use the nominal amount, so its handler reruns all
' four. Yield comes from oBV.Effektivzins_ermitteln, and the label's Tag holds the raw rate, with
' Double.MinValue meaning no result.
Partial Public Class Form_Bausparvertrag
    Inherits System.Windows.Forms.Form

#Region "Rendite"
    Private Sub RenditeBerechnen()
        ' A missing or zero current value or an unparseable date blanks the result and sets the
        ' same Double.MinValue marker as the error branch below.
        If Not IsNumeric(txtwWertAktuell.Text) OrElse CDbl(txtwWertAktuell.Text) = 0 OrElse Not IsDate(txtdWertdatum.Text) Then
            lblpRendite.Tag = System.Double.MinValue
            lblpRendite.Text = ""
        Else
            Dim pEffektivzins As Double = oBV.Effektivzins_ermitteln(CDate(txtdWertdatum.Text), CDbl(txtwWertAktuell.Text))
            If pEffektivzins = System.Double.MinValue Then                  'Fehler
                lblpRendite.Tag = System.Double.MinValue
                lblpRendite.Text = ""
            Else
                lblpRendite.Tag = pEffektivzins
                ' Tag keeps the unrounded rate, while the text shows two or three decimals, so
                ' 3.4567 displays as "3.457" and 3.4 as "3.40".
                lblpRendite.Text = Format(lblpRendite.Tag, "#0.00#")
            End If
        End If
    End Sub

#End Region

#Region "Hilfe"
    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        Help.ShowHelp(Me, M_Prog.HilfePfad, "bv.htm")
    End Sub
#End Region

#Region "Berechnungen"
    Private Sub Mindestguthaben()
        ' Non-numeric input leaves the label's previous text in place, whereas a conversion
        ' failure in the Catch blanks it.
        If IsNumeric(txtpMindestguthaben.Text) AndAlso IsNumeric(txtwNominalbetrag.Text) Then
            Try
                ' Percentage of the nominal amount: 10 on 50000 gives 5000, and the -1 digit count
                ' uses the regional default.
                LabelMindestguthaben.Text = FormatNumber(CDbl(txtpMindestguthaben.Text) * CDbl(txtwNominalbetrag.Text) / 100, -1)
            Catch ex As Exception
                LabelMindestguthaben.Text = ""
            End Try
        End If
    End Sub

    Private Sub txtpMindestguthaben_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpMindestguthaben.Validated
        Mindestguthaben()
    End Sub

    Private Sub txtwNominalbetrag_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwNominalbetrag.Validated
        ' Die Berechnung wird angestossen, wenn die Reihenfolge der
        ' Felder nicht eingehalten wird.
        Mindestguthaben()
        ' The other handlers recompute only their own label, so this one also refreshes the labels
        ' that depend on the nominal amount.
        Regelsparrate()
        Darlehensrate()
        AbschlussGebuehr()
    End Sub

    Private Sub Regelsparrate()
        If IsNumeric(txtwRegelsparrate.Text) AndAlso IsNumeric(txtwNominalbetrag.Text) Then
            Try
                ' The rate is per thousand of the nominal amount: 4 on 50000 gives 200.
                LabelRegelsparrate.Text = FormatNumber(CDbl(txtwRegelsparrate.Text) * CDbl(txtwNominalbetrag.Text) / 1000, -1)
            Catch ex As Exception
                LabelRegelsparrate.Text = ""
            End Try
        End If
    End Sub

    Private Sub txtwRegelsparrate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwRegelsparrate.Validated
        Regelsparrate()
    End Sub

    Private Sub Darlehensrate()
        If IsNumeric(txtwDarlrateproTsd.Text) AndAlso IsNumeric(txtwNominalbetrag.Text) Then
            Try
                ' This uses the same per-thousand scaling as the savings rate: 6 on 50000 gives
                ' 300.
                LabelDarlehensrate.Text = FormatNumber(CDbl(txtwDarlrateproTsd.Text) * CDbl(txtwNominalbetrag.Text) / 1000, -1)
            Catch ex As Exception
                LabelDarlehensrate.Text = ""
            End Try
        End If
    End Sub

    Private Sub txtwDarlrateproTsd_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwDarlrateproTsd.Validated
        Darlehensrate()
    End Sub

    Private Sub AbschlussGebuehr()
        If IsNumeric(txtpAbschlussgeb.Text) AndAlso IsNumeric(txtwNominalbetrag.Text) Then
            Try
                ' This is a percentage like the minimum balance: 1.6 on 50000 gives 800.
                LabelAbschlussgebuehr.Text = FormatNumber(CDbl(txtpAbschlussgeb.Text) * CDbl(txtwNominalbetrag.Text) / 100, -1)
            Catch ex As Exception
                LabelAbschlussgebuehr.Text = ""
            End Try
        End If
    End Sub

    Private Sub txtpAbschlussgeb_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpAbschlussgeb.Validated
        AbschlussGebuehr()
    End Sub

    Private Sub FruehestZuteilung()
        If IsDate(txtdVertragsbeginn.Text) AndAlso IsNumeric(txtlMindestsparzeit.Text) Then
            Try
                ' CInt rounds a fractional month count, and AddMonths clamps a start on day 31 to
                ' the last day of a shorter target month.
                LabelFruehesteZuteilungAm.Text = "früh. Zuteilg: " & Format(CDate(txtdVertragsbeginn.Text).AddMonths(CInt(txtlMindestsparzeit.Text)), "dd.MM.yyyy")
            Catch ex As Exception
                LabelFruehesteZuteilungAm.Text = ""
            End Try
        End If
    End Sub

    ''' <summary>
    ''' This runs on Validating, not Validated, and never sets e.Cancel, so focus always moves on.
    ''' </summary>
    Private Sub txtdVertragsbeginn_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtdVertragsbeginn.Validating
        FruehestZuteilung()
    End Sub

    Private Sub txtlMindestsparzeit_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtlMindestsparzeit.Validating
        FruehestZuteilung()
    End Sub


#End Region

End Class
