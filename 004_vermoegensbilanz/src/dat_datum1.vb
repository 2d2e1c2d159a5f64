' Wraps a text box for date entry, keeping the last accepted value in D and reporting changes
' through the Change event. The Tag property sets D from code, the key handlers let only digits,
' period and backspace through and step the date with plus, minus and the arrow keys, and the
' button opens a picker form under the box. Validating parses the text and Validated reports a
' difference against the snapshot in Dc. IsDate1 also rewrites the text it checks into the short
' date form.
<System.ComponentModel.DefaultEvent("Change")> _
Partial Public Class dat_datum1

  Inherits System.Windows.Forms.UserControl

  Dim D As Date = Nothing
  Dim mytooltip As New ToolTip
  ''' <summary>
  ''' Snapshot of D taken before an update and compared afterwards to decide whether Change fires.
  ''' </summary>
  Dim Dc As Date

  Public Event Change(ByVal sender As Object, ByVal e As EventArgs)

  ''' <summary>
  ''' Set in KeyDown and read in the KeyPress that follows, which then swallows the typed character.
  ''' </summary>
  Dim nonNumberEntered As Boolean = False

  Public SelStart As Integer
  Public SelLen As Integer

  <System.ComponentModel.Browsable(True)> _
  Public Property Tag() As Date
    Get
      Return D
    End Get
    Set(ByVal Value As Date)
      ' Change fires only when the value differs, so assigning the same date raises nothing;
      ' Nothing clears the box.
      Dc = D
      D = Value
      If D = Nothing Then
        TxtxBox1.Text = ""
      Else
        TxtxBox1.Text = D.ToShortDateString
      End If
      If D <> Dc Then
        RaiseEvent Change(Me, New EventArgs)
      End If
    End Set
  End Property

  Private Sub textBox1_KeyDown(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtxBox1.KeyDown
    nonNumberEntered = False

    If e.KeyCode >= 48 AndAlso e.KeyCode <= 57 Then ' Determine whether the keystroke is a number from the top of the keyboard.
      ' Determine whether the keystroke is a number from the keypad.
    ElseIf e.KeyCode >= 96 AndAlso e.KeyCode <= 105 Then
      ' Determine whether the keystroke is a backspace.
    ElseIf e.KeyCode = Keys.Back Then
      ' Determine whether the keystroke is a subtraction or addition
    ElseIf e.KeyCode = Keys.OemPeriod Then
    ElseIf e.KeyCode = Keys.Add Then
      nonNumberEntered = True
      If IsDate(TxtxBox1.Text) Then
        TxtxBox1.Text = CDate(TxtxBox1.Text).AddDays(1).ToShortDateString
        D = CDate(TxtxBox1.Text)
        RaiseEvent Change(Me, New EventArgs)
      End If
    ElseIf e.KeyCode = Keys.Subtract Then
      nonNumberEntered = True
      If IsDate(TxtxBox1.Text) Then
        TxtxBox1.Text = CDate(TxtxBox1.Text).AddDays(-1).ToShortDateString
        D = CDate(TxtxBox1.Text)
        RaiseEvent Change(Me, New EventArgs)
      End If
    ElseIf e.KeyCode = Keys.Up Then

      SelStart = TxtxBox1.SelectionStart
      SelLen = TxtxBox1.SelectionLength
      If IsDate1(TxtxBox1.Text) Then
        ' The caret picks the part, assuming the day.month.year layout: positions 0 to 2 step the
        ' day, 3 to 5 the month and later ones the year, e.g. caret 4 in 15.03.2024 gives
        ' 15.04.2024.
        If TxtxBox1.SelectionStart <= 2 Then
          TxtxBox1.Text = CDate(TxtxBox1.Text).AddDays(+1).ToShortDateString
        ElseIf TxtxBox1.SelectionStart <= 5 Then
          TxtxBox1.Text = CDate(TxtxBox1.Text).AddMonths(+1).ToShortDateString
        Else
          TxtxBox1.Text = CDate(TxtxBox1.Text).AddYears(+1).ToShortDateString
        End If
        ' Assigning Text resets the caret, so it is put back, here one place to the right and on
        ' Down one place to the left.
        TxtxBox1.SelectionStart = SelStart + 1
        D = CDate(TxtxBox1.Text)
        RaiseEvent Change(Me, New EventArgs)
      End If
    ElseIf e.KeyCode = Keys.Down Then
      SelStart = TxtxBox1.SelectionStart
      SelLen = TxtxBox1.SelectionLength
      If IsDate1(TxtxBox1.Text) Then
        If TxtxBox1.SelectionStart <= 2 Then
          TxtxBox1.Text = CDate(TxtxBox1.Text).AddDays(-1).ToShortDateString
        ElseIf TxtxBox1.SelectionStart <= 5 Then
          TxtxBox1.Text = CDate(TxtxBox1.Text).AddMonths(-1).ToShortDateString
        Else
          TxtxBox1.Text = CDate(TxtxBox1.Text).AddYears(-1).ToShortDateString
        End If
        If SelStart > 0 Then TxtxBox1.SelectionStart = SelStart - 1
        D = CDate(TxtxBox1.Text)
        RaiseEvent Change(Me, New EventArgs)
      End If
    Else
      ' If the key pressed does not match any of the following,
      ' suppress it and set the nonNumberEntered flag.
      nonNumberEntered = True
    End If

  End Sub

  Private Sub textBox1_KeyPress(ByVal sender As System.Object, _
  ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtxBox1.KeyPress
    If nonNumberEntered = True Then
      ' Stop the character from being entered into the control.
      e.Handled = True
    End If
  End Sub

  ''' <summary>
  ''' S is ByRef, and VB copies it back even when TxtxBox1.Text is passed, so a valid entry is
  ''' rewritten in short date form. Text without dots and with six or eight characters is split as
  ''' day, month and rest, so 01052024 becomes 01.05.2024 before parsing.
  ''' </summary>
  Private Function IsDate1(ByRef S As String) As Boolean
    Dim Ts As String
    If IsDate(S) Then
      If CDate(S) >= Date.MinValue And CDate(S) <= Date.MaxValue Then
        S = CDate(S).ToShortDateString
        Return True
      End If
    End If
    If S.IndexOf(".") < 0 Then
      If S.Length = 6 Or S.Length = 8 Then
        Ts = Microsoft.VisualBasic.Left(S, 2) & "." _
          & Microsoft.VisualBasic.Mid(S, 3, 2) & "." _
          & Microsoft.VisualBasic.Mid(S, 5)
        If IsDate(Ts) Then
          If CDate(Ts) >= Date.MinValue And CDate(Ts) <= Date.MaxValue Then
            S = CDate(Ts).ToShortDateString
            Return True
          End If
        End If
      End If
    End If

    Return False
  End Function


  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    ' Ds is taken before IsDate1 rewrites the text, so a reformat alone also counts as a change
    ' below.
    Dim Ds As String = TxtxBox1.Text
    Dim x As Long
    Dim y As Long
    Dim Datum1 As Boolean = IsDate1(TxtxBox1.Text)

    Try
      Position(Me.TxtxBox1, x, y)
      ' The form gets the computed coordinates and the text box itself, and the box's text is
      ' compared afterwards to detect a new date.
      Dim frm1 As New Form_Datum1(x, y, Me.TxtxBox1)
      frm1.ShowDialog()
      frm1.Close()
      frm1.Dispose()
    Catch ex As Exception
      MessageBox.Show(ex.Message)
    End Try
    Try
      If Ds <> TxtxBox1.Text Then
        If IsDate(TxtxBox1.Text) Then
          D = CDate(TxtxBox1.Text)
          RaiseEvent Change(Me, New EventArgs)
        End If

      End If
      TxtxBox1.Focus()

    Catch ex As Exception
      MessageBox.Show(ex.Message)
    End Try

  End Sub

  ''' <summary>
  ''' Sums Left and Top over the control and each parent up to the form, then moves below the
  ''' control by its height plus 30: a box at (10,20) with height 20, in a panel at (5,5), on a form
  ''' at (100,200), gives x=115 and y=275.
  ''' </summary>
  Sub Position(ByVal c1 As Control, ByRef x1 As Integer, ByRef Y1 As Integer)
    Dim X As Integer = 0
    Dim y As Integer = 0
    Dim c2 As Control = c1

    X = c2.Left
    y = c2.Top
    While c2.Parent IsNot Nothing
      c2 = c2.Parent
      X += c2.Left
      y += c2.Top
    End While

    y += c1.Size.Height
    y += 30

    x1 = X
    Y1 = y


  End Sub

  Private Sub dat_datum1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating

    Dc = D
    If IsDate1(TxtxBox1.Text) Then
      D = CDate(TxtxBox1.Text)

    Else
      ' An invalid entry clears the value, and empty text is accepted as no date.
      D = Nothing
      If Trim(TxtxBox1.Text) <> "" Then

        mytooltip.IsBalloon = True
        mytooltip.ToolTipTitle = "ungültiges Datum"
        mytooltip.Show("gültiges Datum erfassen oder Eingabe löschen", TxtxBox1, 1)
        mytooltip.Show("gültiges Datum erfassen oder Eingabe löschen", TxtxBox1, 2000)
        ' Cancelling keeps the focus in the control until the text is valid or erased.
        e.Cancel = True
      Else
      End If
    End If
  End Sub

  Private Sub dat_datum1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Validated
    ' Validated runs only if Validating was not cancelled, so this compares with the snapshot
    ' taken there.
    If D <> Dc Then
      RaiseEvent Change(Me, New EventArgs)
    End If
  End Sub
End Class
