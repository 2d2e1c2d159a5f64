''' <summary>
''' Offers four update actions: prices from the internet, prices entered manually, currency rates
''' from the internet and currency rates entered manually. On load, the rad_DB and rad_Kunden radio
''' buttons set the scope; an empty IDKunde forces rad_DB. Without the prof bit, rad_Kunden is
''' forced, both radios are hidden and the buttons move up. Price actions pass this scope to
''' Class_KursAktualisierung while the form stays hidden.
''' </summary>
Public Class Form_Kursaktualisierung1

   Private Sub Form_Kursaktualisierung1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
      ' Once the form is shown it has no window buttons, so but_schliessen1 is the way to close
      ' it.
      Me.ControlBox = False
   End Sub

   Private Sub Form_Kursaktualisierung1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

      If M_Prog.IDKunde = Guid.Empty Then
         rad_DB.Checked = True
         rad_Kunden.Enabled = False
      End If


      ' Funktion is tested as a bit field: a zero result means the prof bit is absent.
      If (M_Prog.Funktion And M_Prog.PrFunc.prof) = 0 Then
         rad_Kunden.Checked = True
         rad_DB.Visible = False
         rad_Kunden.Visible = False
         but_Kurse_Internet.Top = rad_DB.Top
         ' The manual buttons sit 10 pixels below the internet buttons, which take the radios'
         ' former top.
         but_Kurse_manuell.Top = rad_DB.Top + but_Kurse_Internet.Height + 10
         but_Devisenkurse.Top = but_Kurse_Internet.Top
         but_Devisenkurse_manuell.Top = but_Kurse_manuell.Top

      End If
   End Sub

   Private Sub but_Kurse_Internet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Kurse_Internet.Click

      Dim KA As New Class_KursAktualisierung
      Me.Visible = False
      ' The scope code is 1 when rad_Kunden is checked, otherwise 2.
      KA.KurseAktualisierenXetraUndTextvorkurs(CByte(IIf(rad_Kunden.Checked, 1, 2)))
      KA = Nothing
      Me.Visible = True

   End Sub

   Private Sub but_Kurse_manuell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Kurse_manuell.Click
      '---------------------------------------------------------------------------------------------
      ' Kurse des Kunden oder der gesamten Datenbank manuell aktualisieren
      '----------------------------------------------------------------------------------------------

      Dim KA As New Class_KursAktualisierung
      Me.Visible = False
      KA.Kurse_Aktualisieren_Manuell(CByte(IIf(rad_Kunden.Checked, 1, 2)))
      KA = Nothing
      Me.Visible = True


   End Sub

   Private Sub but_Devisenkurse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Devisenkurse.Click
      Dim FManFreqdienst As New Form_Devisenkurse_auto
      With FManFreqdienst
         ' The rate form is created, used for one call and then disposed.
         .Aufruf_Waehrungskurse_Internet()
         .Dispose()
      End With

   End Sub

   Private Sub but_Devisenkurse_manuell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Devisenkurse_manuell.Click

      Dim FManual As New Form_Devisenkurse_manuell
      With FManual
         .Aufruf_Waehrungskurse_manuell()
         .Dispose()
      End With
   End Sub

   Private Sub but_schliessen_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessen1.Click
      Me.Close()
   End Sub

End Class
