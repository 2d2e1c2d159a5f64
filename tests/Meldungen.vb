Imports System.Reflection
Imports System.Threading

''' <summary>
''' The programs report through message boxes, which nobody answers in a test run. Beobachten starts one
''' watcher that presses each box's default button and keeps the box's caption and text in Texte.
''' </summary>
Public Module Meldungen

    Public ReadOnly Texte As New List(Of String)
    ''' <summary>While 0 or more: the button (by its place) to press instead of the default one.</summary>
    Public Knopf As Integer = -1
    Private Waechter As Thread

    Public Sub Beobachten()
        SyncLock Texte
            If Waechter IsNot Nothing Then Return
            Waechter = New Thread(AddressOf Wachen) With {.IsBackground = True}
            Waechter.Start()
        End SyncLock
    End Sub

    ''' <summary>The texts shown since the last call, then forgets them.</summary>
    Public Function Abholen() As String
        SyncLock Texte
            Dim Ergebnis As String = String.Join(vbLf, Texte)
            Texte.Clear()
            Return Ergebnis
        End SyncLock
    End Function

    Private Sub Wachen()
        Dim Typ As Type = GetType(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic)
        Dim Text As FieldInfo = Typ.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim Knoepfe As FieldInfo = Typ.GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim Vorgabe As FieldInfo = Typ.GetField("msgbox_default", BindingFlags.NonPublic Or BindingFlags.Instance)
        Do
            Thread.Sleep(300)
            Try
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                    If f.GetType Is Typ AndAlso f.IsHandleCreated AndAlso f.Visible Then
                        f.BeginInvoke(Sub()
                                          If Not f.Visible Then Return
                                          SyncLock Texte
                                              Texte.Add(f.Text & ": " & CStr(Text.GetValue(f)))
                                          End SyncLock
                                          Dim Liste = CType(Knoepfe.GetValue(f), Button()).Where(Function(b) b IsNot Nothing).ToArray
                                          Liste(If(Knopf >= 0, Knopf, Math.Min(CInt(Vorgabe.GetValue(f)) \ 256, Liste.Length - 1))).PerformClick()
                                      End Sub)
                    End If
                Next
            Catch ex As InvalidOperationException
                ' the list of open forms changed while it was read: look again
            End Try
        Loop
    End Sub

End Module
