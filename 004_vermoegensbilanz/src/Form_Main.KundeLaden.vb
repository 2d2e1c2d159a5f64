Partial Public Class Form_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kundenwahl der Privat-Edition (ein Kunde): lädt Kunde 1, die eigenen Daten, oder mit
    ''' ZweiterKunde die Musterdaten (Menü Datei > öffnen, TSMI_Ku1/TSMI_Ku2). Die Musterdaten gibt es
    ''' nur ohne Sevlock-Registrierung und nur, wenn sie in der Datenbank stehen; sonst Kunde 1.
    ''' Die Testversion merkt sich die Wahl für den nächsten Start.
    ''' </summary>
    Private Sub PersonalVersKundeLaden(ByVal ZweiterKunde As Boolean)
        ' Nach DBSchliessen (Wiederherstellung) den Datenordner wieder öffnen wie der Programmstart.
        If M_Prog.oDBank.DBName = "" Then M_Prog.oDBank.ProgrammStart(Nothing)
        Dim IDKunde1 As New Guid("764B6536-7FFB-4A3F-B277-56EB80EAFCBB")
        Dim IDNeu As Guid = IDKunde1

        If ZweiterKunde And Not M_Prog.IsSevlockRegistered Then
            If M_Prog.Funktion = M_Prog.PrFunc.dp Then
                IDNeu = New Guid("7A1D96A4-37FA-4A7B-AA2D-67E546DBB030")
            Else
                IDNeu = New Guid("14169599-27C1-4898-B120-4859A81A150B")
            End If
            Dim oAnz As Object = Class_DBCmd.DB_Scalar("SELECT count(*) FROM Kunden WHERE ID={Guid {" & IDNeu.ToString & "}}", M_Prog.oDB.Conn)
            If Not IsNumeric(oAnz) OrElse CInt(oAnz) = 0 Then IDNeu = IDKunde1
        End If

        ' Wie bei Kundenwechsel: die Historie des bisherigen Kunden vor dem Wechsel speichern.
        If M_Prog.IDKunde <> Guid.Empty Then
            Dim oVorher As New Class_Vermoegensentwicklung
            oVorher.Vermoegensentwicklung_autom_speichern(False)
            oVorher = Nothing
        End If

        If M_Prog.Testversion Then My.Settings.LastOpenedTest = (IDNeu <> IDKunde1)

        Kundenwechsel_Fremdaufruf(IDNeu)
    End Sub

End Class
