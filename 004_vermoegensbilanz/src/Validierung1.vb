' Validates the values that Windows Forms input controls hold in their Tag property, with one
' method per kind of value: whole numbers, amounts, doubles or percentages, dates, day-month or
' month-year texts, free text and integer combo boxes. Each method reads the fourth character of
' the control's name as a type code, converts or inspects the Tag, and applies the required-field,
' range and sign rules in that order. Each returns an empty string when the value is accepted and
' the error text otherwise. On error it switches the optional TabCon to page TabPageNr, focuses
' the field and shows the message in a shared balloon tooltip or, for long date messages, in
' Form_Validierungsfehler.
Imports System.Windows.Forms

''' <summary>
''' The caller sets TabCon and TabPageNr before calling a check if the field lies on a tab page. One
''' instance serves any number of fields, because no per-field state is kept beyond those two
''' properties and the tooltip.
''' </summary>
Public Class Validierung1


#Region "Objektvariablen"
    ''' <summary>
    ''' When this is set, every failing check switches this tab control to _TabPageNr, so the
    ''' offending field is on the visible page before it gets focus. When it is Nothing, the tab
    ''' selection is left unchanged.
    ''' </summary>
    Private _TabCon As TabControl
    Public Property TabCon() As TabControl
        Get
            Return _TabCon
        End Get
        Set(ByVal Value As TabControl)
            _TabCon = Value
        End Set
    End Property

    ''' <summary>
    ''' A Byte, so the page index that can be selected on error ranges from 0 to 255. It is only
    ''' read when _TabCon is set.
    ''' </summary>
    Private _TabPageNr As Byte
    Public Property TabPageNr() As Byte
        Get
            Return _TabPageNr
        End Get
        Set(ByVal Value As Byte)
            _TabPageNr = Value
        End Set
    End Property
    ' Control, das den Text für den Fehlerhinweis anzeigt
    Private MyTooltip As New ToolTip
    ''' <summary>
    ''' Pruefe_GanzZahl uses this as the balloon title. Most other checks use it as the balloon body
    ''' and put the specific error in the title instead.
    ''' </summary>
    Private Const FehlerHinweis As String = "Bitte überprüfen Sie Ihre Eingabe"
#End Region


    ''' <summary>
    ''' Converts the Tag to Byte, Int32 or Int64 according to the name's fourth character and writes
    ''' it back. It treats that type's sentinel as an empty field. It then checks the required flag,
    ''' then Min/Max, then the sign mode. A sign mode outside 0 to 2 is itself reported as an error.
    ''' </summary>
    Public Function Pruefe_GanzZahl(ByVal MyControl As Control, _
          ByVal bolMussfeld As Boolean, _
          ByVal OPosUndNeg_1NurPosMitNull_2NurPosOhneNull As Byte, _
          ByVal Min As Long, _
          ByVal Max As Long) As String
        'Nur Prüfung innerhalb des Ganzzahlwertebereichs (Byte, Integer, Long)

        '       OPosUndNeg_1NurPosMitNull_2NurPosOhneNull:
        '           0 = positive und negative (incl. 0)
        '           1 = positive und 0
        '           2 = nur positive (ohne 0)

        '       Min und Max: 
        '           Minimal und Maximalwert für Prüfung, wenn Min=Max, dann wird 
        '              lediglich geprüft, ob positiv/negativ
        '           Für nicht vorhandene kann 0 angegeben werden.

        Dim Fehler As String = ""
        Dim decWert As Long
        Dim strFormat As String

        ' Preset so that any path leaving through the outer Catch returns "Fehler" rather than an
        ' empty string. Only the Ende label clears it.
        Pruefe_GanzZahl = "Fehler"

        Try
            'Keine Zahl -> Msg und Exit
            If IsNumeric(MyControl.Tag) = False Then
                Fehler = "Eingabe ist nicht numerisch (bzw. leer)"
                GoTo Fehlermeldung
            End If

            'Umwandlung in korrektes Ganzzahlformat
            '   XtraZahlBox schreibt Zahlen in reinem Format in die Tag-Eigenschaft,
            '       dh. Text, wie er in der Box angezeigt wird, ist meist anders
            Try
                ' Mid is 1-based, so for a control named "txtiAnzahl" this yields "i". A name
                ' shorter than four characters gives an empty string and lands in Case Else.
                strFormat = Mid(MyControl.Name, 4, 1).ToLower
                Select Case strFormat
                    Case "b"
                        Dim decByte As Byte
                        ' If the Tag does not fit the type, for example "300" for a Byte, Convert
                        ' throws. The inner Catch then reports a format error instead of the outer
                        ' handler running.
                        decByte = Convert.ToByte(MyControl.Tag)
                        ' The Tag is replaced by the typed value, so later code that reads the Tag
                        ' gets a Byte, Int32 or Int64 rather than the original object.
                        MyControl.Tag = decByte
                        decWert = CLng(decByte)
                    Case "i"
                        Dim decInteger As Int32
                        decInteger = Convert.ToInt32(MyControl.Tag)
                        MyControl.Tag = decInteger
                        decWert = CLng(decInteger)
                    Case "l"
                        Dim decLong As Int64
                        decLong = Convert.ToInt64(MyControl.Tag)
                        MyControl.Tag = decLong
                        decWert = decLong
                    Case Else
                        Fehler = _
                         "Ganzzahl-Format kann nicht aus 4. Stelle des Control-Namens gelesen werden"
                        GoTo Fehlermeldung
                End Select

            Catch ex As Exception
                Fehler = "Eingabe entspricht nicht dem vorgegebenen Format"
                GoTo Fehlermeldung
            End Try

            ' Prüfe auf korrekte Eingabe:
            '------------------------------

            'Prüfe, ob Eingabe eines Wertes erforderlich (Feld Pflichtfeld)
            If bolMussfeld = True Then
                ' An empty field is encoded as Byte.MaxValue for "b" and as MinValue for "i" and
                ' "l". A Byte field holding exactly 255 therefore counts as empty.
                Select Case strFormat
                    Case "b"
                        If decWert = Byte.MaxValue Then
                            Fehler = "Eingabe ist erforderlich"
                            GoTo Fehlermeldung
                        End If
                    Case "i"
                        If decWert = Int32.MinValue Then
                            Fehler = "Eingabe ist erforderlich"
                            GoTo Fehlermeldung
                        End If
                    Case "l"
                        If decWert = Int64.MinValue Then
                            Fehler = "Eingabe ist erforderlich"
                            GoTo Fehlermeldung
                        End If
                End Select
            End If

            'Prüfe, ob leeres Feld akzeptiert wird
            If bolMussfeld = False Then
                Select Case strFormat
                    Case "b"
                        ' An empty optional field jumps straight to success, so the range and sign
                        ' rules never see the sentinel, which would otherwise fail a minimum
                        ' check.
                        If decWert = Byte.MaxValue Then GoTo Ende
                    Case "i"
                        If decWert = Int32.MinValue Then GoTo Ende
                    Case "l"
                        If decWert = Int64.MinValue Then GoTo Ende
                End Select
            End If

            'Prüfe, ob Eingabe außerhalb übergebenen Bereichs
            If Min <> Max Then
                'Minimalwert prüfen
                If decWert < Min Then
                    ' Example: Min = 1, Max = 100 and the value 150 gives "Eingabewert ist größer
                    ' als 100". With Min = Max, including the common 0/0, no range check is done.
                    Fehler = "Eingabewert ist kleiner als " + Min.ToString
                    GoTo Fehlermeldung
                End If
                'Maximalwert prüfen
                If decWert > Max Then
                    Fehler = "Eingabewert ist größer als " + Max.ToString
                    GoTo Fehlermeldung
                End If
            End If

            'Prüfe, ob Eingabe positiv/negativ
            Select Case OPosUndNeg_1NurPosMitNull_2NurPosOhneNull
                ' The sign rule runs after the range check. With Min = Max = 0 and mode 2, the
                ' value 0 fails with "muss größer als 0 sein", and -5 fails the same way.
                Case 0 ' nichts zu prüfen
                Case 1 'Nur positive Zahlen und 0
                    If decWert < 0 Then
                        Fehler = "Negative Werte sind nicht möglich."
                        GoTo Fehlermeldung
                    End If
                Case 2 'Nur positive Zahlen
                    If decWert <= 0 Then
                        Fehler = "Eingabewert muss größer als 0 sein."
                        GoTo Fehlermeldung
                    End If
                Case Else
                    Fehler = "Übergebener Parameter hat ungültigen Wert: " _
                                + OPosUndNeg_1NurPosMitNull_2NurPosOhneNull.ToString
                    GoTo Fehlermeldung
            End Select

' Reached either by falling through all the checks or by the empty-optional jump. This is the only
' place the result becomes an empty string.
Ende:
            'Eingabe ist akzeptabel
            Pruefe_GanzZahl = ""


        Catch ex As Exception
            ' An unexpected exception is passed to Class_Fehler.Fehler, and the Tag is set to
            ' Double.MinValue. No tooltip is shown, and the function returns "Fehler".
            Class_Fehler.Fehler(ex)
            MyControl.Tag = Double.MinValue
            Exit Function
        End Try
        Exit Function

' Reached only through GoTo. The earlier Exit Function statements keep the success and exception
' paths from falling into this block.
Fehlermeldung:
        Pruefe_GanzZahl = Fehler
        ' The page is switched before the focus call, because focusing a control on a hidden tab
        ' page would not bring it into view.
        If _TabCon Is Nothing = False Then _TabCon.SelectedIndex = _TabPageNr
        If TypeOf MyControl Is TextBox Then
            MyControl.Focus()
            CType(MyControl, TextBox).SelectAll()
        End If
        ' One ToolTip instance is shared by all checks, so each error overwrites the title and
        ' text of the previous one. The second Show keeps the balloon up for 4000 ms.
        MyTooltip.IsBalloon = True
        MyTooltip.ToolTipTitle = FehlerHinweis
        MyTooltip.Show(Fehler, MyControl, 1)
        MyTooltip.Show(Fehler, MyControl, 4000)
    End Function

    ''' <summary>
    ''' Same flow as Pruefe_GanzZahl, but it works on Double and requires the type code "w". All
    ''' limits are optional, and their 0/0 defaults disable the range check.
    ''' </summary>
    Public Function Pruefe_Betrag(ByVal MyControl As Control, _
          Optional ByVal bolMussfeld As Boolean = False, _
          Optional ByVal OPosUndNeg_1PosMitNull_2PosOhneNull As Byte = 0, _
          Optional ByVal decMin As Double = 0, _
          Optional ByVal decMax As Double = 0) As String

        'Gespiegelte Prüfung wie Pruefe_DoubleZahl und Pruefe_Ganzzahl

        Dim Fehler As String = ""
        Dim decWert As Double

        Pruefe_Betrag = "Fehler"

        Try
            'Keine Währungsfeld -> Msg und Exit
            If Mid(MyControl.Name, 4, 1).ToLower <> "w" Then
                ' The type code is checked before the Tag, so a wrongly named control fails even
                ' if its value is valid.
                Fehler = "Control ist nicht als Währungsformat gekennzeichnet (4.Stelle des Ctrl.-Name = ""w"")"
                GoTo Fehlermeldung
            End If

            'Keine Zahl -> Msg und Exit
            If IsNumeric(MyControl.Tag) = False Then
                Fehler = "Eingabe ist nicht numerisch (bzw. leer)"
                GoTo Fehlermeldung
            End If

            'Umwandlung in double
            Try
                ' The Tag is stored back as a Double. Double.MinValue serves as the marker for an
                ' empty amount in the checks below.
                decWert = Convert.ToDouble(MyControl.Tag)
                MyControl.Tag = decWert
            Catch ex As Exception
                Fehler = "Eingabe ist nicht numerisch"
                GoTo Fehlermeldung
            End Try

            ' Prüfe auf korrekte Eingabe:
            '------------------------------

            'Prüfe, ob Eingabe eines Wertes erforderlich (Feld Pflichtfeld)
            If decWert = Double.MinValue And bolMussfeld = True Then
                ' A required field holding Double.MinValue fails here. An optional one skips all
                ' remaining rules at the next check.
                Fehler = "Eingabe ist erforderlich"
                GoTo Fehlermeldung
            End If

            'Prüfe, ob leeres Feld akzeptiert wird
            If decWert = Double.MinValue And bolMussfeld = False Then
                GoTo Ende
            End If

            'Prüfe, ob Eingabe außerhalb übergebenen Bereichs
            If decMin <> decMax Then
                'Minimalwert prüfen
                If decWert < decMin Then
                    ' Example: decMin = 0.5, decMax = 10 and the value 12.3 gives "Eingabewert ist
                    ' größer als 10", using the current culture's number format.
                    Fehler = "Eingabewert ist kleiner als " + decMin.ToString
                    GoTo Fehlermeldung
                End If
                'Maximalwert prüfen
                If decWert > decMax Then
                    Fehler = "Eingabewert ist größer als " + decMax.ToString
                    GoTo Fehlermeldung
                End If
            End If

            'Prüfe, ob Eingabe positiv/negativ
            Select Case OPosUndNeg_1PosMitNull_2PosOhneNull
                Case 0      'Nichts zu prüfen
                Case 1      'Nur positive Zahlen und 0
                    If decWert < 0 Then
                        Fehler = "Negative Werte sind nicht möglich."
                        GoTo Fehlermeldung
                    End If
                Case 2      'Nur positive Zahlen ( > 0)
                    If decWert <= 0 Then
                        Fehler = "Eingabewert muss größer 0 sein."
                        GoTo Fehlermeldung
                    End If
                Case Else
                    Fehler = "Übergebener Parameter hat ungültigen Wert: " _
                                + OPosUndNeg_1PosMitNull_2PosOhneNull.ToString
                    GoTo Fehlermeldung
            End Select

Ende:
            'Eingabe ist akzeptabel
            Pruefe_Betrag = ""

        Catch ex As Exception
            ' Unexpected errors reset the Tag to the empty marker Double.MinValue, so a caller
            ' re-reading the Tag sees an empty amount.
            Class_Fehler.Fehler(ex)
            MyControl.Tag = Double.MinValue
            Exit Function
        End Try
        Exit Function

Fehlermeldung:
        Pruefe_Betrag = Fehler
        If _TabCon Is Nothing = False Then _TabCon.SelectedIndex = _TabPageNr
        If TypeOf MyControl Is TextBox Then
            MyControl.Focus()
            CType(MyControl, TextBox).SelectAll()
        End If
        MyTooltip.IsBalloon = True
        ' Unlike the other checks, this one shows a fixed title "Falsche Eingabe" with the
        ' specific error as the body text.
        MyTooltip.ToolTipTitle = "Falsche Eingabe"
        MyTooltip.Show(Fehler, MyControl, 1)
        MyTooltip.Show(Fehler, MyControl, 4000)
    End Function

    ''' <summary>
    ''' Double check for fields whose type code is "p", "4" or "5". Apart from the accepted codes
    ''' and the tooltip layout, its steps match Pruefe_Betrag.
    ''' </summary>
    Public Function Pruefe_DoubleZahl(ByVal MyControl As Control, _
          Optional ByVal bolMussfeld As Boolean = False, _
          Optional ByVal OPosUndNeg_1NurPosMitNull_2NurPosOhneNull As Byte = 0, _
          Optional ByVal decMin As Double = 0, _
          Optional ByVal decMax As Double = 0) As String

        Dim Fehler As String = ""
        Dim decWert As Double

        Pruefe_DoubleZahl = "Fehler"

        Try
            'Keine"PIP"-Feld -> Msg und Exit
            'Hinweis: .Prozent-Feld akzeptabel, da intern einfacher Double
            If Mid(MyControl.Name, 4, 1).ToLower <> "p" And Mid(MyControl.Name, 4, 1).ToLower <> "4" And Mid(MyControl.Name, 4, 1).ToLower <> "5" Then
                Fehler = "Control ist nicht als Prozentformat gekennzeichnet (4.Stelle des Ctrl.-Name)"
                GoTo Fehlermeldung
            End If

            'Keine Zahl -> Msg und Exit
            If IsNumeric(MyControl.Tag) = False Then
                Fehler = "Eingabe ist nicht numerisch (bzw. leer)"
                GoTo Fehlermeldung
            End If

            'Umwandlung in double
            Try
                ' Storing the converted value back means a Tag that held a numeric string now
                ' holds a Double.
                decWert = Convert.ToDouble(MyControl.Tag)
                MyControl.Tag = decWert
            Catch ex As Exception
                Fehler = "Eingabe ist nicht numerisch"
                GoTo Fehlermeldung
            End Try

            ' Prüfe auf korrekte Eingabe:
            '------------------------------

            'Prüfe, ob Eingabe eines Wertes erforderlich (Feld Pflichtfeld)
            If decWert = Double.MinValue And bolMussfeld = True Then
                Fehler = "Eingabe ist erforderlich"
                GoTo Fehlermeldung
            End If

            'Prüfe, ob leeres Feld akzeptiert wird
            If decWert = Double.MinValue And bolMussfeld = False Then
                ' The empty marker is compared exactly, so only Double.MinValue itself, not merely
                ' a very small number, counts as empty.
                GoTo Ende
            End If

            'Prüfe, ob Eingabe außerhalb übergebenen Bereichs
            If decMin <> decMax Then
                'Minimalwert prüfen
                If decWert < decMin Then
                    Fehler = "Eingabewert ist kleiner als " + decMin.ToString
                    GoTo Fehlermeldung
                End If
                'Maximalwert prüfen
                If decWert > decMax Then
                    Fehler = "Eingabewert ist größer als " + decMax.ToString
                    GoTo Fehlermeldung
                End If
            End If

            'Prüfe, ob Eingabe positiv/negativ
            Select Case OPosUndNeg_1NurPosMitNull_2NurPosOhneNull
                Case 0      'Nichts zu prüfen
                Case 1      'Nur positive Zahlen und 0
                    If decWert < 0 Then
                        Fehler = "Negative Werte sind nicht möglich."
                        GoTo Fehlermeldung
                    End If
                Case 2      'Nur positive Zahlen ( > 0)
                    If decWert <= 0 Then
                        Fehler = "Eingabewert muss größer 0 sein."
                        GoTo Fehlermeldung
                    End If
                Case Else
                    Fehler = "Übergebener Parameter hat ungültigen Wert: " _
                                + OPosUndNeg_1NurPosMitNull_2NurPosOhneNull.ToString
                    GoTo Fehlermeldung
            End Select

Ende:
            'Eingabe ist akzeptabel
            Pruefe_DoubleZahl = ""

        Catch ex As Exception
            Class_Fehler.Fehler(ex)
            MyControl.Tag = Double.MinValue
            Exit Function
        End Try
        Exit Function

Fehlermeldung:
        ' Here the specific error becomes the balloon title, and FehlerHinweis becomes the body.
        Pruefe_DoubleZahl = Fehler
        If _TabCon Is Nothing = False Then _TabCon.SelectedIndex = _TabPageNr
        If TypeOf MyControl Is TextBox Then
            MyControl.Focus()
            CType(MyControl, TextBox).SelectAll()
        End If
        MyTooltip.IsBalloon = True
        MyTooltip.ToolTipTitle = Fehler
        MyTooltip.Show(FehlerHinweis, MyControl, 1)
        MyTooltip.Show(FehlerHinweis, MyControl, 4000)
    End Function

    ''' <summary>
    ''' Checks a control whose type code is "d" and whose Tag holds a date. Date.MinValue stands for
    ''' empty. The optional limits default to Nothing, which makes them equal, so the range check is
    ''' skipped unless both are given.
    ''' </summary>
    Public Function Pruefe_Datum(ByVal MyControl As Control, _
          Optional ByVal bolMussfeld As Boolean = False, _
          Optional ByVal datMin As Date = Nothing, _
          Optional ByVal datMax As Date = Nothing) As String
        '       --------------------------------
        '       datMin und datMax: 
        '           Minimal und Maximalwert für Prüfung, wenn datMin=datMax, dann wird 
        '              nicht auf Mindest/Maximumdatum geprüft
        '           Für nicht vorhandene kann "01.01.1900"/"01.01.4000" angegeben werden.

        Dim Fehler As String = ""
        Dim strMeldung As String
        Dim ValFehler As Form_Validierungsfehler
        Pruefe_Datum = "Fehler"

        Try
            '------------------------------
            'Prüfungen des Aufrufs
            '------------------------------

            'Keine Datum-Feld -> Msg und Exit
            If Mid(MyControl.Name, 4, 1).ToLower <> "d" Then
                ' The name check runs first, so a date Tag on a control without "d" at position 4
                ' still fails.
                Fehler = "Control ist nicht als Datumsformat gekennzeichnet (4.Stelle des Ctrl.-Namens  = ""d"")"
                GoTo Fehlermeldung
            End If

            ' Kein Datum -> Msg und Exit
            If IsDate(MyControl.Tag) = False Then
                ' IsDate also accepts a Tag holding a date string. The comparisons below then rely
                ' on late binding to compare it with Date values.
                Fehler = "Falsche Eingabe (ggf. Programmierfehler, kein Datum im Tag der Textbox)"
                GoTo Fehlermeldung
            End If


            ' Prüfe auf korrekte Eingabe:
            '------------------------------

            'Prüfe, ob Eingabe eines Wertes erforderlich (Feld Pflichtfeld)
            If MyControl.Tag = Date.MinValue And bolMussfeld = True Then
                ' A required field holding Date.MinValue fails. An optional one jumps to Ende and
                ' skips the range check.
                Fehler = "Eingabe ist erforderlich"
                GoTo Fehlermeldung
            End If

            'Prüfe, ob leeres Feld akzeptiert wird
            If MyControl.Tag = Date.MinValue And bolMussfeld = False Then
                GoTo Ende
            End If

            'Prüfe, ob Eingabe außerhalb übergebenen Bereichs
            If datMin <> datMax Then
                'Minimalwert prüfen
                If MyControl.Tag < datMin Then
                    ' The message starts with a space and carries no field name. With a
                    ' 10-character short date the text is 23 characters, so the tooltip branch
                    ' below is used.
                    Fehler = " ist vor dem " + datMin.ToString("d")
                    GoTo Fehlermeldung
                End If
                'Maximalwert prüfen
                If MyControl.Tag > datMax Then
                    Fehler = " ist nach dem " + datMax.ToString("d")
                    GoTo Fehlermeldung
                End If
            End If

Ende:
            'Eingabe ist akzeptabel
            Pruefe_Datum = ""

        Catch ex As Exception
            Class_Fehler.Fehler(ex)
            ' On an unexpected exception the Tag is reset to Date.MinValue, the empty marker for
            ' this check.
            MyControl.Tag = Date.MinValue
            Exit Function
        End Try
        Exit Function

Fehlermeldung:
        Pruefe_Datum = Fehler
        If _TabCon Is Nothing = False Then _TabCon.SelectedIndex = _TabPageNr
        strMeldung = Fehler
        ' Messages longer than 30 characters open Form_Validierungsfehler for this control instead
        ' of a tooltip. For example, the IsDate message takes this route, while "Eingabe ist
        ' erforderlich" at 24 characters gets a balloon.
        If Len(strMeldung) > 30 Then
            MyControl.Focus()
            If TypeOf MyControl Is TextBox Then _
              CType(MyControl, TextBox).SelectAll()
            ValFehler = New Form_Validierungsfehler
            ' Both branches focus the control before showing the message. TextBoxes also get their
            ' text selected.
            ValFehler.Create(strMeldung, MyControl)
        Else
            MyControl.Focus()
            If TypeOf MyControl Is TextBox Then _
              CType(MyControl, TextBox).SelectAll()
            MyTooltip.IsBalloon = True
            MyTooltip.ToolTipTitle = strMeldung
            MyTooltip.Show(FehlerHinweis, MyControl, 1)
            MyTooltip.Show(FehlerHinweis, MyControl, 4000)
        End If
    End Function

    ''' <summary>
    ''' Overload for a dat_datum1 field. It skips the type-code check, and it treats a Tag equal to
    ''' Nothing, rather than Date.MinValue, as empty. Its range and message rules match the Control
    ''' overload.
    ''' </summary>
    Public Function Pruefe_Datum(ByVal MyDatum As dat_datum1, ByVal bolMussfeld As Boolean, _
           ByVal datMin As Date, ByVal datMax As Date) As String
        '       --------------------------------
        '       datMin und datMax: 
        '           Minimal und Maximalwert für Prüfung, wenn datMin=datMax, dann wird 
        '              nicht auf Mindest/Maximumdatum geprüft
        '           Für nicht vorhandene kann "01.01.1900"/"01.01.4000" angegeben werden.

        Dim Fehler As String = ""
        Dim strMeldung As String
        Dim ValFehler As Form_Validierungsfehler
        Pruefe_Datum = "Fehler"

        Try
            '------------------------------
            'Prüfungen des Aufrufs
            '------------------------------

            ' Kein Datum -> Msg und Exit
            If IsDate(MyDatum.Tag) = False Then
                ' The text says "Datumsfeldes", which tells this overload's error apart from the
                ' TextBox variant when both are in use.
                Fehler = "Falsche Eingabe (ggf. Programmierfehler, kein Datum im Tag des Datumsfeldes)"
                GoTo Fehlermeldung
            End If


            ' Prüfe auf korrekte Eingabe:
            '------------------------------

            'Prüfe, ob Eingabe eines Wertes erforderlich (Feld Pflichtfeld)
            If MyDatum.Tag = Nothing And bolMussfeld = True Then
                ' Empty is tested with the late-bound comparison of the Tag against Nothing, the
                ' same value the exception handler stores back.
                Fehler = "Eingabe ist erforderlich"
                GoTo Fehlermeldung
            End If

            'Prüfe, ob leeres Feld akzeptiert wird
            If MyDatum.Tag = Nothing And bolMussfeld = False Then
                GoTo Ende
            End If

            'Prüfe, ob Eingabe außerhalb übergebenen Bereichs
            If datMin <> datMax Then
                'Minimalwert prüfen
                If MyDatum.Tag < datMin Then
                    Fehler = " ist vor dem " + datMin.ToString("d")
                    GoTo Fehlermeldung
                End If
                'Maximalwert prüfen
                If MyDatum.Tag > datMax Then
                    Fehler = " ist nach dem " + datMax.ToString("d")
                    GoTo Fehlermeldung
                End If
            End If

Ende:
            'Eingabe ist akzeptabel
            Pruefe_Datum = ""

        Catch ex As Exception
            Class_Fehler.Fehler(ex)
            ' Clears the Tag to Nothing, which this overload treats as empty.
            MyDatum.Tag = Nothing
            Exit Function
        End Try
        Exit Function

Fehlermeldung:
        Pruefe_Datum = Fehler
        If _TabCon Is Nothing = False Then _TabCon.SelectedIndex = _TabPageNr
        strMeldung = Fehler
        ' Same 30-character threshold as the Control overload, but no text is selected, because
        ' the field is not handled as a TextBox.
        If Len(strMeldung) > 30 Then
            MyDatum.Focus()
            ValFehler = New Form_Validierungsfehler
            ValFehler.Create(strMeldung, MyDatum)
        Else
            MyDatum.Focus()
            MyTooltip.IsBalloon = True
            MyTooltip.ToolTipTitle = strMeldung
            MyTooltip.Show(FehlerHinweis, MyDatum, 1)
            MyTooltip.Show(FehlerHinweis, MyDatum, 4000)
        End If
    End Function

    ''' <summary>
    ''' Checks a TextBox coded "t" or "m" whose Tag must pass IsDate. It only enforces the required
    ''' flag, with Date.MinValue as empty, and applies no range.
    ''' </summary>
    Public Function Pruefe_TTMMJJJJ(ByVal MyTextbox As TextBox, _
          ByVal bolMussfeld As Boolean) As String
        '       --------------------------------
        Dim Fehler As String = ""
        Dim strMeldung As String
        Dim ValFehler As Form_Validierungsfehler
        Pruefe_TTMMJJJJ = "Fehler"

        Try
            '------------------------------
            'Prüfungen des Aufrufs: 
            '   kein TextFeld, bzw. kein "t" (=TT.MM), "m" (MM.JJJJ)
            '------------------------------

            If Mid(MyTextbox.Name, 4, 1).ToLower <> "t" And _
          Mid(MyTextbox.Name, 4, 1).ToLower <> "m" Then
                ' Both the "t" and "m" codes are accepted, and any other code fails before the Tag
                ' is examined.
                Fehler = _
          "Control ist nicht als TT.MM oder MM.JJJJ -Format gekennzeichnet (4.Stelle des Ctrl.-Namens = ""t"" oder ""m"")"
                GoTo Fehlermeldung
            End If

            ' Kein Datumswert oder Formatfehler -> Msg und Exit
            If IsDate(MyTextbox.Tag) = False Then
                Fehler = _
                       "Falsche Eingabe (ggf. Programmierfehler, kein Datum im Tag der Textbox)"
                GoTo Fehlermeldung
            End If


            ' Prüfe auf korrekte Eingabe:
            '------------------------------

            'Prüfe, ob Eingabe eines Wertes erforderlich (Feld Pflichtfeld)
            If MyTextbox.Tag = Date.MinValue And bolMussfeld = True Then
                Fehler = "Eingabe ist erforderlich"
                GoTo Fehlermeldung
            End If

            ' Success returns from inside the Try, so nothing after End Try runs except on a GoTo
            ' to Fehlermeldung.
            Pruefe_TTMMJJJJ = ""
            Exit Function

        Catch ex As Exception
            ' After an unexpected error the Tag becomes Date.MinValue, and the result stays
            ' "Fehler".
            Class_Fehler.Fehler(ex)
            MyTextbox.Tag = Date.MinValue
            Exit Function
        End Try

Fehlermeldung:
        Pruefe_TTMMJJJJ = Fehler
        If _TabCon Is Nothing = False Then _TabCon.SelectedIndex = _TabPageNr
        strMeldung = Fehler
        ' MyTextbox is typed as TextBox, so SelectAll is called directly in both branches without
        ' a type test.
        If Len(strMeldung) > 30 Then
            MyTextbox.Focus()
            MyTextbox.SelectAll()
            ValFehler = New Form_Validierungsfehler
            ValFehler.Create(strMeldung, MyTextbox)
        Else
            MyTextbox.Focus()
            MyTextbox.SelectAll()
            MyTooltip.IsBalloon = True
            MyTooltip.ToolTipTitle = strMeldung
            MyTooltip.Show(FehlerHinweis, MyTextbox, 1)
            MyTooltip.Show(FehlerHinweis, MyTextbox, 4000)
        End If
    End Function

    ''' <summary>
    ''' Validates text fields coded "_", "t" or "s". It normalises the Tag to a string and treats
    ''' whitespace-only text as empty, then checks the required flag and the length limits.
    ''' </summary>
    Public Function Pruefe_Text(ByVal MyControl As Control, _
          ByVal bolMussfeld As Boolean, _
          ByVal textMinLaenge As Integer, _
          ByVal textMaxLaenge As Integer) As String
        '       --------------------------------
        Dim Fehler As String = ""
        Dim strMeldung As String
        Dim ValFehler As Form_Validierungsfehler
        Pruefe_Text = "Fehler"

        Try
            '------------------------------
            'Prüfungen des Aufrufs: 
            '   kein Textformat
            '------------------------------

            If Mid(MyControl.Name, 4, 1).ToLower <> "_" And _
          Mid(MyControl.Name, 4, 1).ToLower <> "t" And _
          Mid(MyControl.Name, 4, 1).ToLower <> "s" Then

                ' The accepted codes are listed in the message, so the caller can see which name
                ' characters qualify.
                Fehler = "Control ist nicht als Textformat gekennzeichnet (4.Stelle des Ctrl.-Namens  = ""_,s,t"")"
                GoTo Fehlermeldung
            End If

            'Falls ein Zahlenwert übergeben wird, dann alle Stellen akzeptieren
            'Bsp: ServerAdresse = 203.0.113.4
            Try
                'Text, der nur aus Leerzeichen besteht, als leer behandeln
                MyControl.Tag = MyControl.Tag.ToString
                ' A Tag of "   " becomes "", so the required check below rejects it. Any other
                ' text keeps its leading and trailing spaces for the length check.
                If Trim(MyControl.Tag) = "" Then MyControl.Tag = ""
            Catch ex As Exception
                ' Reached when the conversion throws, for example when the Tag is Nothing and
                ' ToString cannot be called on it.
                Fehler = "Kein Textformat im Tag des Steuerelementes: " & MyControl.Name
                GoTo Fehlermeldung
            End Try

            ' Prüfe auf korrekte Eingabe:
            '------------------------------

            'Prüfe, ob Eingabe eines Wertes erforderlich (Feld Pflichtfeld)
            If MyControl.Tag = "" And bolMussfeld = True Then
                ' Empty here means the normalised "", so a required field holding only spaces
                ' fails.
                Fehler = "Eingabe ist erforderlich"
                GoTo Fehlermeldung
            End If

            'Prüfe, ob leeres Feld akzeptiert wird
            If MyControl.Tag = "" And bolMussfeld = False Then
                GoTo Ende
            End If

            'Prüfe Eingabelänge
            If textMinLaenge <> 0 Or textMaxLaenge <> 0 Then

                'Textlänge: Max
                If Len(MyControl.Tag) > textMaxLaenge Then
                    ' If either limit is non-zero, both are enforced, maximum first. Example: min
                    ' 2, max 5 and "abcdef" gives "maximal 5 Stellen möglich", while "a" gives
                    ' "mindestens 2 Stellen erforderlich".
                    Fehler = "maximal " + textMaxLaenge.ToString + " Stellen möglich"
                    GoTo Fehlermeldung
                End If

                'Textlänge: Min
                If Len(MyControl.Tag) < textMinLaenge Then
                    Fehler = "mindestens " + textMinLaenge.ToString + " Stellen erforderlich"
                    GoTo Fehlermeldung
                End If
            End If

Ende:
            'Eingabe ist akzeptabel
            Pruefe_Text = ""

        Catch ex As Exception
            Class_Fehler.Fehler(ex)
            ' The Tag is cleared to "" after an unexpected error.
            MyControl.Tag = ""
            Exit Function
        End Try
        Exit Function

Fehlermeldung:
        Pruefe_Text = Fehler
        If _TabCon Is Nothing = False Then _TabCon.SelectedIndex = _TabPageNr
        ' Unlike the number checks, any control gets focus here. Only TextBoxes also get their
        ' text selected.
        MyControl.Focus()
        If TypeOf MyControl Is TextBox Then _
          CType(MyControl, TextBox).SelectAll()
        MyTooltip.IsBalloon = True
        MyTooltip.ToolTipTitle = Fehler
        MyTooltip.Show(FehlerHinweis, MyControl, 1)
        MyTooltip.Show(FehlerHinweis, MyControl, 4000)
    End Function

    ''' <summary>
    ''' Checks an integer ComboBox coded "i" whose Tag must be numeric. When required, the Tag value
    ''' 0 counts as no selection.
    ''' </summary>
    Public Function Pruefe_comi(ByVal MyControl As Control, _
          ByVal bolMussfeld As Boolean) As String
        '       --------------------------------
        Dim Fehler As String = ""
        Pruefe_comi = "Fehler"

        Try
            'Kein Ganzzahl-Combobox-Format -> Msg und Exit
            If TypeOf MyControl Is ComboBox = False Then
                ' The control type is tested before the name, so a TextBox named with "i" is still
                ' rejected here.
                Fehler = "Control ist keine ComboBox"
                GoTo Fehlermeldung
            End If

            ' The type code must be "i" even though the control has already been confirmed as a
            ' ComboBox.
            If Mid(MyControl.Name, 4, 1).ToLower <> "i" Then
                Fehler = "Eingabe entspricht nicht dem vorgegebenen Format ""i"" "
                GoTo Fehlermeldung
            End If

            ' IsNumeric on the Tag. A Tag of Nothing also fails here.
            If IsNumeric(MyControl.Tag) = False Then
                Fehler = "Ergebnis ist nicht numerisch"
                GoTo Fehlermeldung
            End If

        Catch ex As Exception
            ' Exceptions from the checks above are passed to Class_Fehler.Fehler, and execution
            ' continues to the required-field test below instead of leaving the function.
            Class_Fehler.Fehler(ex)
        End Try

        If bolMussfeld = True Then
            Try
                ' This is a late-bound comparison with 0, and a Tag that cannot be compared
                ' throws. That exception is turned into the "Formatfehler" message instead of
                ' reaching the caller.
                If MyControl.Tag = 0 Then
                    Fehler = "Eingabe ist erforderlich"
                    GoTo Fehlermeldung
                End If
            Catch ex As Exception
                Fehler = "Formatfehler im Tag des Controls bei Prüfung auf 0"
                GoTo Fehlermeldung
            End Try
        End If

        'Falls bis hier durchgelaufen, dann sollte alles OK sein
        Pruefe_comi = ""
        ' Without this exit the success path would run into the error block and overwrite the
        ' empty result.
        Exit Function


Fehlermeldung:
        Pruefe_comi = Fehler
        If _TabCon Is Nothing = False Then _TabCon.SelectedIndex = _TabPageNr
        ' Focus and selection only apply to TextBoxes, so a ComboBox that fails this check keeps
        ' its current focus state while the balloon is shown on it.
        If TypeOf MyControl Is TextBox Then
            MyControl.Focus()
            CType(MyControl, TextBox).SelectAll()
        End If
        MyTooltip.IsBalloon = True
        MyTooltip.ToolTipTitle = Fehler
        MyTooltip.Show(FehlerHinweis, MyControl, 1)
        MyTooltip.Show(FehlerHinweis, MyControl, 4000)
    End Function

End Class
