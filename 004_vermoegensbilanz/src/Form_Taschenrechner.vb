''' <summary>
''' Implements a tape calculator. Each entry goes into ListBox1 as a line whose first character is
''' the operator and whose remaining 17 characters hold the right-aligned number. The operator is a
''' space for a starting value, +, -, *, /, % or = for a result. Keys and buttons go through Plus,
''' Minus, Multi and Divi, which push the pending entry via ZahlInListBoxSetzen and keep the next
''' operator in txt_pmmd. Totals are not kept step by step: EnterErgebnis and Nachrechnen replay
''' every tape line from the top into speicherZahl, so removing a line only needs a recompute. When
''' the form is opened for a TextBox, it highlights that box, writes the total back as text and Tag
''' on insert, and restores the box's colour on either way out.
''' </summary>
Public Class Form_Taschenrechner
    ''' <summary>
    ''' Running total produced by each replay of the tape; it is also the value written into the
    ''' target TextBox on insert.
    ''' </summary>
    Public speicherZahl As Decimal
    ''' <summary>
    ''' Value stored by but_merken_Click; zero also means nothing is stored, because
    ''' but_MerkEingfuegen_Click ignores a zero memory.
    ''' </summary>
    Dim Merke As Decimal
    Dim Prozent As Decimal
    ''' <summary>
    ''' Stays "c" unless the total was inserted into the TextBox, in which case it becomes "ok".
    ''' </summary>
    Public Result As String = "c"
    Dim tb As System.Windows.Forms.TextBox ' jetzt globale variable, damit abbrechen in form2 passen kann
    Dim sDsave As String
    Dim farbe As System.Drawing.Color
    ''' <summary>
    ''' Last entry parsed from txt_zahl; the replays reset it to 0 and work from the tape strings
    ''' instead.
    ''' </summary>
    Dim zahl As Decimal = 0


    ''' <summary>
    ''' Opens the calculator beside a TextBox at screen point x,y; tb1 is the box that receives the
    ''' result and is highlighted while the form is open.
    ''' </summary>
    Sub New(ByVal x As Integer, ByVal y As Integer, ByVal tb1 As System.Windows.Forms.TextBox)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' With no border the form has no frame of its own, so Form_Paint draws one.
        FormBorderStyle = FormBorderStyle.None
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        tb = tb1

        ' Starts 2 px right of x. If the right edge would pass the screen width, the form ends 10
        ' px inside it. If the bottom would pass the working-area height, the form's bottom is
        ' placed 25 px above y instead.
        Me.StartPosition = FormStartPosition.Manual
        Me.Left = x + 2
        Me.Top = y
        ' kann rechberecih verschwinden
        If Me.Left + Me.Width > My.Computer.Screen.Bounds.Width Then
            Me.Left = My.Computer.Screen.Bounds.Width - Me.Width - 10
        End If
        If Me.Top + Me.Height > My.Computer.Screen.WorkingArea.Height Then
            Me.Top = y - Me.Height - 25
        End If
        'Die Taskleiste wird bei My.Computer.Screen.WorkingArea.Height
        'nicht berücksichtigt !
        farbe = tb.BackColor
        ' The colour saved just before is put back by both Button2_Click and but_Einfuegen_Click;
        ' until then Info colour marks the target box.
        tb.BackColor = System.Drawing.SystemColors.Info
        ' Forces currency mode: the tape uses two decimals and products and quotients go through
        ' KfmRunden. The mode choice is then hidden.
        rad_Whrg.Checked = True
        rad_Whrg.Visible = False
        Rad_Zahl.Visible = False
    End Sub

    ''' <summary>
    ''' Centred on the parent; tb and farbe stay unset here, since only the other constructor
    ''' assigns them.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub
    Private Sub Form_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' kann weg, wenn in visual studio im designer im Formular: Borderstyle Sizable disabled gesett wird
        '       Borderstyle= None nicht verwenden
        Dim g As Graphics = e.Graphics
        ' Draws a 2 px black frame; the right and bottom lines use Width-1 and Height-1 so they
        ' fall inside the form.
        Dim myPen As New Drawing.Pen(Color.Black, 2)

        g.DrawLine(myPen, 0, 0, Me.Width, 0) 'oben
        g.DrawLine(myPen, 0, 0, 0, Me.Height) 'links
        g.DrawLine(myPen, Me.Width - 1, 0, Me.Width - 1, Me.Height - 1) 'rechts
        g.DrawLine(myPen, 0, Me.Height - 1, Me.Width - 1, Me.Height - 1) 'unten
        myPen.Dispose()
    End Sub

    Private Sub But_Zahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_9.Click, But_8.Click, But_7.Click, But_6.Click, But_5.Click, But_4.Click, But_3.Click, But_2.Click, But_0.Click, But_1.Click, But_komma.Click
        ' Digit and comma buttons append their caption directly; the one-comma check in
        ' Txt_Zahl_KeyPress applies only to typed keys.
        txt_zahl.Text &= CType(sender, Button).Text
    End Sub

    Private Sub But_Plus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Plus.Click
        Plus()
    End Sub

    Private Sub but_Minus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Minus.Click
        Minus()
    End Sub

    Private Sub But_Mulitiplizieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Mulitiplizieren.Click
        Multi()
    End Sub

    Private Sub But_Dividieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Dividieren.Click
        Divi()
    End Sub

    ''' <summary>
    ''' Percent only applies when the tape is waiting on a multiplication with a numeric entry.
    ''' Otherwise, including on an empty tape, nothing happens.
    ''' </summary>
    Private Sub but_Prozent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Prozent.Click
        'test, ob letzte Zeile operator * und Zahl in textbox ist, dann Prozentrechnung dazu verwenden

        ' test auf zb 100*20%
        If ListBox1.Items.Count = 0 Then
            Exit Sub
        End If
        ' lz is the last tape line; its text from the second character on is the base the
        ' percentage is taken from.
        Dim lz As String = CStr(ListBox1.Items.Item(ListBox1.Items.Count - 1)) ' letze Zeile

        '  auf zb * 20 dann zb 100*20% in listbox machen
        ' erst aktuelle Zahl sichern, vll wird was anderes eingegeben und das nicht sofort wie zB im EXCEL
        If (lz.StartsWith("=") OrElse lz.StartsWith(" ")) AndAlso IsNumeric(Mid(lz, 2)) AndAlso IsNumeric(txt_zahl.Text) AndAlso txt_pmmd.Text = "*" Then
            zahl = CType(txt_zahl.Text, Decimal)
            Dim zahl2 As Decimal = zahl * CType(Mid(lz, 2), Decimal) / 100
            zahl2 = Math.Round(zahl2, 5)
            ListBox1.Items.Add("%" & RSet(Format(zahl, "#0.00###"), 17))
            ListBox1.Items.Add("=" & RSet(Format(zahl2, "#0.00###"), 17))
            ListBox1.SelectedIndex = ListBox1.Items.Count - 1
            txt_zahl.Text = ""
            ' Resets the operator to + so that the next entry adds to the percentage result on
            ' replay.
            txt_pmmd.Text = "+"
        End If
    End Sub

    Private Sub But_Enter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Enter.Click
        EnterErgebnis()
    End Sub

    ''' <summary>
    ''' Typed operators and Enter trigger the same routines as the buttons and are kept out of the
    ''' text; only digits, backspace, one comma and a leading minus reach the entry.
    ''' </summary>
    Private Sub Txt_Zahl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_zahl.KeyPress
        With txt_zahl
            Select Case Asc(e.KeyChar)
            Case Asc(",")
                If InStr(.Text, ",") < 1 Then
                    ' In an empty or fully selected entry the comma is written as "0,". In any
                    ' other entry without a comma it passes through unchanged, and a second comma
                    ' is always dropped.
                    If .TextLength = 0 Or .SelectionLength = .TextLength Then
                        If .SelectionLength > 0 Then .Text = "" 'Eingabe soll Textinhalt ersetzen
                        .AppendText("0,")
                        e.Handled = True
                    End If
                Else
                    e.Handled = True
                End If
            ' Digits and backspace (8) are left to the TextBox.
            Case Asc("0") To Asc("9"), 8

            ' A minus in an empty entry or at the caret start stays as a sign; anywhere else it
            ' acts as the subtract operator.
            Case Asc("-")
                If txt_zahl.Text.Length > 0 Then
                    If txt_zahl.SelectionStart = 0 Then
                        ' negative Zahl
                    Else
                        ' negativ vom vorherigen subtrahieren
                        Minus()
                        e.Handled = True
                    End If
                Else
                    ' evtl. entgegenenommen
                    ' negative Zahl
                End If
            Case Asc("+")
                Plus()
                e.Handled = True
            Case Asc("/")
                Divi()
                e.Handled = True
            Case Asc("*")
                Multi()
                e.Handled = True
            ' 13 is the Enter key; it computes and appends the result.
            Case 13
                EnterErgebnis()
                e.Handled = True
            ' Every other character is swallowed.
            Case Else
                e.Handled = True
            End Select
        End With
    End Sub

    Private Sub txt_zahl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_zahl.KeyDown
        ' entf -> ganze zeile löschen
        If e.Control Then
            If e.KeyCode = Keys.Delete Then
                txt_zahl.Text = ""
            End If
        End If
        If e.Shift Then
            If e.KeyCode = Keys.Delete Then
                ListBox1.Items.Clear()
                txt_pmmd.Text = ""
                txt_zahl.Text = ""
            End If
        End If
    End Sub

    Private Sub But_1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles But_9.MouseUp, But_8.MouseUp, But_7.MouseUp, But_6.MouseUp, But_5.MouseUp, But_4.MouseUp, But_3.MouseUp, But_2.MouseUp, But_1.MouseUp, But_0.MouseUp, But_komma.MouseUp, But_Plus.MouseUp, but_Minus.MouseUp, But_Mulitiplizieren.MouseUp, But_Dividieren.MouseUp, But_Enter.MouseUp, but_Loeschen.MouseUp, Button1.MouseUp
        '      cursor wieder auf Zahl-Eingabefeld verschieben
        txt_zahl.Focus()
        txt_zahl.Select()
        txt_zahl.SelectionStart = 100
        txt_zahl.SelectionLength = 0
    End Sub
    ''' <summary>
    ''' Plus and Minus work even on an empty tape. A non-numeric entry is not pushed, but the
    ''' operator still changes.
    ''' </summary>
    Private Sub Plus()
        ZahlInListBoxSetzen()
        txt_pmmd.Text = "+"
        txt_zahl.Text = ""
    End Sub
    Private Sub Minus()
        ZahlInListBoxSetzen()
        txt_pmmd.Text = "-"
        txt_zahl.Text = ""
    End Sub
    Private Sub Multi()
        ' Multiplication and division are ignored while both the tape and the entry are empty, so
        ' a tape never starts with * or /.
        If ListBox1.Items.Count = 0 And txt_zahl.Text = "" Then

        Else
            ZahlInListBoxSetzen()
            txt_pmmd.Text = "*"
            txt_zahl.Text = ""
        End If
    End Sub
    Private Sub Divi()
        If ListBox1.Items.Count = 0 And txt_zahl.Text = "" Then

        Else
            ZahlInListBoxSetzen()
            txt_pmmd.Text = "/"
            txt_zahl.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Appends the entry only if it is numeric, prefixed with the pending operator, or with a space
    ''' when none marks a starting value. Currency mode writes two decimals, otherwise two to five,
    ''' so 1,234 becomes "1,23" or "1,234". Replays parse these strings, so the rounded text is what
    ''' gets calculated.
    ''' </summary>
    Private Sub ZahlInListBoxSetzen()
        If IsNumeric(txt_zahl.Text) Then
            zahl = CType(txt_zahl.Text, Decimal)
            If rad_Whrg.Checked Then
                If Trim(txt_pmmd.Text) = "" Then
                    ListBox1.Items.Add(" " & RSet(Format(zahl, "#0.00"), 17))
                Else
                    ListBox1.Items.Add(txt_pmmd.Text & RSet(Format(zahl, "#0.00"), 17))
                End If
            Else
                If Trim(txt_pmmd.Text) = "" Then
                    ' es kommt maximal auf die 4. Stelle nach dem . an
                    ListBox1.Items.Add(" " & RSet(Format(zahl, "#0.00###"), 17))
                Else
                    ListBox1.Items.Add(txt_pmmd.Text & RSet(Format(zahl, "#0.00###"), 17))
                End If
            End If
        End If
        ' Selects the newest line; on an empty tape the index is -1, which leaves nothing
        ' selected.
        ListBox1.SelectedIndex = ListBox1.Items.Count - 1
    End Sub
    ''' <summary>
    ''' Pushes the pending entry like ZahlInListBoxSetzen, then replays the whole tape through
    ''' rechnen and appends an = line. Earlier = lines are ignored by rechnen, and the + set at the
    ''' end makes the next entry continue the total. Example: " 100,00", "+ 50,00" gives = 150,00; a
    ''' following "+ 25,00" and Enter gives = 175,00.
    ''' </summary>
    Private Sub EnterErgebnis()
        If IsNumeric(txt_zahl.Text) Then
            zahl = CType(txt_zahl.Text, Decimal)
            If rad_Whrg.Checked Then
                If Trim(txt_pmmd.Text) = "" Then
                    ListBox1.Items.Add(" " & RSet(Format(zahl, "#0.00"), 17))
                Else
                    ListBox1.Items.Add(txt_pmmd.Text & RSet(Format(zahl, "#0.00###"), 17))
                End If
            Else
                If Trim(txt_pmmd.Text) = "" Then
                    ' es kommt maximal auf die 4. Stelle nach dem . an
                    ListBox1.Items.Add(" " & RSet(Format(zahl, "#0.00###"), 17))
                Else
                    ListBox1.Items.Add(txt_pmmd.Text & RSet(Format(zahl, "#0.00###"), 17))
                End If
            End If
        End If
        ListBox1.SelectedIndex = ListBox1.Items.Count - 1
        zahl = 0
        speicherZahl = 0
        '===========================
        Prozent = 0
        For i As Integer = 0 To ListBox1.Items.Count - 1
            rechnen(CStr(ListBox1.Items.Item(i)))
        Next
        If rad_Whrg.Checked Then
            ListBox1.Items.Add("=" & RSet(Format(speicherZahl, "#0.00"), 17))
        Else
            ListBox1.Items.Add("=" & RSet(Format(speicherZahl, "#0.00###"), 17))
        End If
        txt_zahl.Text = ""
        txt_pmmd.Text = "+"
        ListBox1.SelectedIndex = ListBox1.Items.Count - 1
    End Sub
    '   übergibt eine Zeile der LSite und rechnet das Ergebnis in Speicherzahl aus
    Private Sub rechnen(ByVal s As String)
        ' A space line sets the total outright, so anything above it no longer counts; lines
        ' starting with = or anything else are skipped.
        Select Case Strings.Left(s, 1)
            Case " "
                If IsNumeric(Mid(s, 2)) Then
                    speicherZahl = CType(Mid(s, 2), Decimal)
                End If
            Case "+"
                If IsNumeric(Mid(s, 2)) Then
                    speicherZahl += CType(Mid(s, 2), Decimal)
                End If
            Case "-"
                If IsNumeric(Mid(s, 2)) Then
                    speicherZahl -= CType(Mid(s, 2), Decimal)
                End If
            Case "*"
                If IsNumeric(Mid(s, 2)) Then
                    speicherZahl *= CType(Mid(s, 2), Decimal)
                    ' In currency mode each product is replaced by what Class_KfmRechnen.KfmRunden
                    ' returns for it with 2, passed as Double and converted back to Decimal.
                    If rad_Whrg.Checked Then
                        speicherZahl = CDec(Class_KfmRechnen.KfmRunden(CDbl(speicherZahl), 2))
                    End If
                End If
            Case "/"
                ' A zero or non-numeric divisor leaves the total unchanged instead of raising a
                ' Decimal division error.
                If IsNumeric(Mid(s, 2)) AndAlso CType(Mid(s, 2), Decimal) <> 0 Then
                    speicherZahl /= CType(Mid(s, 2), Decimal)
                    If rad_Whrg.Checked Then
                        speicherZahl = CDec(Class_KfmRechnen.KfmRunden(CDbl(speicherZahl), 2))
                    End If
                End If
            Case "%"
                If IsNumeric(Mid(s, 2)) Then
                    ' Prozentrechnung anwenden
                    speicherZahl = (speicherZahl * CType(Mid(s, 2), Decimal)) / 100
                    speicherZahl = Math.Round(speicherZahl, 5)

                End If
        End Select
    End Sub

    Private Sub but_Loeschen_ALLE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Clears tape, operator and entry; the stored memory value is kept.
        ListBox1.Items.Clear()
        txt_pmmd.Text = ""
        txt_zahl.Text = ""
    End Sub

    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        ' Removes the selected tape line, then Nachrechnen rebuilds the = lines from what remains.
        If ListBox1.SelectedIndex >= 0 Then ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
        Nachrechnen()
    End Sub
    ''' <summary>
    ''' Same replay as rechnen, except that each = line is rewritten with the total reached at that
    ''' point, using two to five decimals. Example: " 100,00", "+ 50,00", "= 150,00"; removing "+
    ''' 50,00" turns the = line into 100,00.
    ''' </summary>
    Private Sub Nachrechnen()
        zahl = 0
        speicherZahl = 0
        For i As Integer = 0 To ListBox1.Items.Count - 1
            Dim s As String = CType(ListBox1.Items.Item(i), String)
            Select Case Strings.Left(s, 1)
                Case " "
                    If IsNumeric(Mid(s, 2)) Then
                        speicherZahl = CType(Mid(s, 2), Decimal)
                    End If
                Case "+"
                    If IsNumeric(Mid(s, 2)) Then
                        speicherZahl += CType(Mid(s, 2), Decimal)
                    End If
                Case "-"
                    If IsNumeric(Mid(s, 2)) Then
                        speicherZahl -= CType(Mid(s, 2), Decimal)
                    End If
                Case "*"
                    If IsNumeric(Mid(s, 2)) Then
                        speicherZahl *= CType(Mid(s, 2), Decimal)
                        If rad_Whrg.Checked Then
                            speicherZahl = CDec(Class_KfmRechnen.KfmRunden(CDbl(speicherZahl), 2))
                        End If
                    End If
                Case "/"
                    If IsNumeric(Mid(s, 2)) AndAlso CType(Mid(s, 2), Decimal) <> 0 Then
                        speicherZahl /= CType(Mid(s, 2), Decimal)
                        If rad_Whrg.Checked Then
                            speicherZahl = CDec(Class_KfmRechnen.KfmRunden(CDbl(speicherZahl), 2))
                        End If
                    End If
                Case "%"
                    If IsNumeric(Mid(s, 2)) Then
                        ' Prozentrechnung anwenden
                        speicherZahl = (speicherZahl * CType(Mid(s, 2), Decimal)) / 100
                        speicherZahl = Math.Round(speicherZahl, 5)

                    End If
                Case "="
                    ListBox1.Items.Item(i) = "=" & RSet(Format(speicherZahl, "#0.00###"), 17)
            End Select
        Next
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancel: the target keeps its text and gets its colour back.
        Result = "c"
        tb.BackColor = farbe
        Me.Close()
    End Sub

    Private Sub but_Einfuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Einfuegen.Click
        ' EnterErgebnis first folds any pending entry into the total. tb then gets the total as
        ' FormatNumber text and as the unformatted Decimal in Tag.
        EnterErgebnis()
        Result = "ok"
        tb.Text = FormatNumber(speicherZahl)
        tb.Tag = speicherZahl
        tb.BackColor = farbe

        Me.Close()
    End Sub

    Private Sub but_merken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_merken.Click
        ' Stores the total of the tape as it stands; an entry not yet pushed is not included.
        Nachrechnen()
        Merke = speicherZahl
        lbl_merke.Text = FormatNumber(Merke)
    End Sub

    Private Sub but_MerkEingfuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_MerkEingfuegen.Click
        ' A zero memory counts as empty and leaves the entry alone; any other value replaces the
        ' entry.
        If Merke <> 0 Then txt_zahl.Text = FormatNumber(Merke)
    End Sub

    Private Sub but_DMtoEUR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_DMtoEUR.Click
        ' Pushes the current entry with /, divides by the fixed value 1,95583 and appends the
        ' result. The caret is restored here because the shared MouseUp handler does not cover
        ' this button.
        But_Dividieren_Click(sender, e)
        txt_zahl.Text = "1,95583"
        EnterErgebnis()
        'cursor wieder auf Zahl-Eingabefeld verschieben
        txt_zahl.Focus()
        txt_zahl.Select()
        txt_zahl.SelectionStart = 100
        txt_zahl.SelectionLength = 0
    End Sub
End Class
