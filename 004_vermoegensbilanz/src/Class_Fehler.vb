''' <summary>
''' Reports errors to the user and appends them to Error.log in the folder held by oDBank.DBPfad. It
''' also shows field validation messages, either as a balloon tooltip on the failing control or
''' through a Form_Validierungsfehler dialog. The three Fehler overloads each show a modal error box
''' first and then append a timestamped entry, while SchreibeInFehlerdatei only appends. The
''' validation overloads share LetzterTooltip so that each new balloon disposes the one created
''' before it.
''' </summary>
Public Class Class_Fehler

    ''' <summary>
    ''' Holds the tooltip from the most recent balloon call; the next balloon call disposes it
    ''' before replacing it, so earlier balloons are released.
    ''' </summary>
    Private Shared LetzterTooltip As ToolTip

    Public Shared Sub Fehler(ByVal e As Exception)
        MessageBox.Show(e.Message & vbNewLine, "Es ist ein Fehler aufgetreten", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ' The log write appends (last argument True), and any failure, such as a missing folder,
        ' is swallowed so that reporting an error never raises a new one after the message box.
        Try
            My.Computer.FileSystem.WriteAllText(IO.Path.Combine(oDBank.DBPfad, "Error.log"), Now.ToString & vbNewLine & e.Message & vbNewLine & e.GetBaseException.ToString & vbNewLine & vbNewLine, True)
        Catch ex As Exception

        End Try
    End Sub

    Public Shared Sub Fehler(ByVal e As Exception, ByVal myText As String)
        MessageBox.Show(vbNewLine & myText & vbNewLine & "   " & e.Message & vbNewLine & vbNewLine, "Es ist ein Fehler aufgetreten", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Try
            My.Computer.FileSystem.WriteAllText(IO.Path.Combine(oDBank.DBPfad, "Error.log"), Now.ToString & "      " & myText & vbNewLine & e.Message & vbNewLine & e.GetBaseException.ToString & vbNewLine & vbNewLine, True)
        Catch ex As Exception

        End Try
    End Sub

    Public Shared Sub Fehler(ByVal Fehlertext As String)
        MessageBox.Show(Fehlertext & vbNewLine & vbNewLine, "Es ist ein Fehler aufgetreten", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Try
            ' Entries from this text-only overload carry the fixed marker Nr. 00 after the
            ' timestamp and hold only the text, with no exception detail.
            My.Computer.FileSystem.WriteAllText(IO.Path.Combine(oDBank.DBPfad, "Error.log"), Now.ToString & "  Nr. 00" & vbNewLine & Fehlertext & vbNewLine & vbNewLine, True)
        Catch ex As Exception
        End Try
    End Sub
    Public Shared Sub SchreibeInFehlerdatei(ByVal Fehlertext As String)
        Try
            My.Computer.FileSystem.WriteAllText(IO.Path.Combine(oDBank.DBPfad, "Error.log"), Now.ToString & "  " & vbNewLine & Fehlertext & vbNewLine & vbNewLine, True)
        Catch ex As Exception
        End Try
    End Sub


    Public Shared Sub Validierungsfehler(ByVal MyControl As Control, ByVal Als1Balloon2Fenster As Byte, ByVal strFeldBezeichnung As String, ByVal sText As String)
        ' Only the value 1 selects the balloon; any other value opens the dialog. A TextBox is
        ' focused and its text selected so the user can overwrite the bad entry directly.
        If Als1Balloon2Fenster = 1 Then
            Dim MyTooltip As New ToolTip
            If LetzterTooltip IsNot Nothing Then LetzterTooltip.Dispose()
            LetzterTooltip = MyTooltip
            If TypeOf (MyControl) Is TextBox Then
                MyControl.Focus()
                CType(MyControl, TextBox).SelectAll()
            End If
            MyTooltip.IsBalloon = True
            MyTooltip.ToolTipTitle = sText
            MyTooltip.Show(strFeldBezeichnung, MyControl, 1)
            MyTooltip.Show(strFeldBezeichnung, MyControl, 4000)
        Else
            Dim FehlerDialog As New Form_Validierungsfehler
            FehlerDialog.Create(sText, MyControl)
        End If
    End Sub

    Public Shared Sub Validierungsfehler(ByVal MyControl As Control, ByVal Als1Balloon2Fenster As Byte, ByVal AnzeigeSekunden As Byte, ByVal strFeldBezeichnung As String, ByVal sText As String)
        If Als1Balloon2Fenster = 1 Then
            Dim MyTooltip As New ToolTip
            If LetzterTooltip IsNot Nothing Then LetzterTooltip.Dispose()
            LetzterTooltip = MyTooltip
            If TypeOf (MyControl) Is TextBox Then
                MyControl.Focus()
                CType(MyControl, TextBox).SelectAll()
            End If
            MyTooltip.IsBalloon = True
            MyTooltip.ToolTipTitle = sText
            MyTooltip.Show(strFeldBezeichnung, MyControl, 1)
            ' The duration is in milliseconds: AnzeigeSekunden 5 gives 5000, and the Byte maximum
            ' of 255 gives 255000.
            MyTooltip.Show(strFeldBezeichnung, MyControl, AnzeigeSekunden * 1000)
        Else
            Dim FehlerDialog As New Form_Validierungsfehler
            FehlerDialog.CreateMitZeit(sText, MyControl, AnzeigeSekunden)
        End If
    End Sub

End Class
