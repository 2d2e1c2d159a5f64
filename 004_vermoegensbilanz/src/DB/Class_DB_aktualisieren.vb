' Checks the database's schema version against the version this program expects and, when the
' database is older, upgrades it one version at a time. StartePruefung stores the connection
' object and runs Start, which reads the stored version and chooses a path. A version of 0 fails.
' An older version first needs the user's consent; Cancel ends the process. An equal version
' succeeds at once. Versions 4 to 17 get a backup copy and then a chain of one-step upgrades up to
' 18. Versions 1 to 3 and versions above 18 are reported as errors. The Fehler flag, shared by all
' steps, carries the outcome back to the caller.
Imports ADODB
Imports System.Windows.Forms

Namespace DB

    Partial Public Class Class_DB_aktualisieren

        ''' <summary>
        ''' Target schema version. Start compares the stored version against it. The upgrade chains
        ''' end with DBAkt_17_18 and the newer-database branch tests the literal 18, so raising this
        ''' value also means adding a step to every Case and changing that literal.
        ''' </summary>
        Public Shared DBVersion As Integer = 18

        Private Headerdaten_Aller_WP_Neu_berechnen_und_Speichern_IST_Durchzufuehren As Boolean = False
        ''' <summary>
        ''' Connection wrapper set by StartePruefung; Start and the upgrade steps use it, so it must
        ''' be assigned before Start runs.
        ''' </summary>
        Private oDB As Class_DB_Access
        ''' <summary>
        ''' Version read from the database at the start of Start. It is not updated after the
        ''' upgrade steps, so the final success check still sees the old value.
        ''' </summary>
        Private DB_Version As Integer
        ''' <summary>
        ''' Shared failure flag. Each upgrade call below runs only while it is still False, so one
        ''' failed step prevents all later steps in the chain.
        ''' </summary>
        Private Fehler As Boolean = False

        ''' <summary>
        ''' Returns True when the database ends at the expected version or was upgraded without
        ''' Fehler being set. Returns False for version 0, for versions 1 to 3, for versions newer
        ''' than 18, or when the upgrade chain set Fehler.
        ''' </summary>
        Public Function StartePruefung(ByVal oDB_ As Class_DB_Access) As Boolean
            oDB = oDB_
            Start()
            Return Not Fehler
        End Function

        Private Sub Start()

            DB_Version = oDB.Get_Version()

            ' A version of 0 ends the check as a failure before any prompt or backup happens.
            If DB_Version = 0 Then
                Fehler = True

                Exit Sub
            End If


            ' Every older version reaches this prompt, versions 1 to 3 included; they are rejected
            ' only later in the Select. Cancel runs End, which ends the whole application instead
            ' of returning False to the caller.
            If DB_Version < DBVersion Then

                '************************************************************************************************
                '**************  FRAGE OB UPDATE DURCHGEFÜHRT WERDEN SOLL
                '************************************************************************************************

                If MessageBox.Show("Mit der neuen Programmversion ist ein Update der Datenbank erforderlich." & vbNewLine & vbNewLine & _
                               "Das Programm erstellt vorher automatisch eine Sicherungskopie der Datenbank im Datenbankverzeichnis. " & vbNewLine & vbNewLine & _
                               "Bitte stellen Sie sicher, dass kein weiterer Benutzer mit dieser Anwendung arbeitet. Klicken Sie ggf. auf 'Abbrechen' und informieren Sie Ihre Mitarbeiter. Starten Sie dann das Programm neu. " & vbNewLine & vbNewLine & _
                                      "Soll das Update jetzt ausgeführt werden? ", "Datenbank-Update", _
                                   MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then
                    End
                End If
            End If

            '**************************************
            'Abbruch wenn Versionen identisch sind
            '**************************************

            If DB_Version = DBVersion Then
                ' Clears the flag explicitly, so the caller gets True even if an earlier call on
                ' this instance left Fehler set.
                Fehler = False
                Exit Sub
            End If


            ' Each Case starts the chain at the stored version and runs every later step in
            ' ascending order. For example, version 12 makes one backup and then runs 12→13,
            ' 13→14, 14→15, 15→16, 16→17 and 17→18, six steps in all. No step may be skipped,
            ' because each step expects the schema left by the step before it.
            Select Case DB_Version

                Case 1, 2, 3

                    ' These versions cannot be upgraded here; the error message is shown and the
                    ' database is left unchanged.
                    Class_Fehler.Fehler("Das Programm unterstützt das Update der Programmversion 1.x (Datenbankversion 1-3) nicht mehr!" & vbCrLf & _
                    "Sie nutzen derzeit die Datenbankversion: " & DB_Version.ToString & vbCrLf & vbCrLf & _
                    "Bitte wenden Sie sich an den Software-Support!")

                    Fehler = True

                Case 4

                    ' Makes the backup once, before the first upgrade step. The current version
                    ' number is passed so the copy is tied to the old schema. The same call opens
                    ' every upgradable Case below.
                    oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)

                    If Not Fehler Then DBAkt_4_5()

                    If Not Fehler Then DBAkt_5_6()

                    If Not Fehler Then DBAkt_6_7()

                    If Not Fehler Then DBAkt_7_8()

                    If Not Fehler Then DBAkt_8_9()

                    If Not Fehler Then DBAkt_9_10()

                    If Not Fehler Then DBAkt_10_11()

                    If Not Fehler Then DBAkt_11_12()

                    If Not Fehler Then DBAkt_12_13()

                    If Not Fehler Then DBAkt_13_14()

                    If Not Fehler Then DBAkt_14_15()
                    If Not Fehler Then DBAkt_15_16()
                    If Not Fehler Then DBAkt_16_17()
                    If Not Fehler Then DBAkt_17_18()

                Case 5

                    oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)

                    If Not Fehler Then DBAkt_5_6()

                    If Not Fehler Then DBAkt_6_7()

                    If Not Fehler Then DBAkt_7_8()

                    If Not Fehler Then DBAkt_8_9()

                    If Not Fehler Then DBAkt_9_10()

                    If Not Fehler Then DBAkt_10_11()

                    If Not Fehler Then DBAkt_11_12()

                    If Not Fehler Then DBAkt_12_13()

                    If Not Fehler Then DBAkt_13_14()

                    If Not Fehler Then DBAkt_14_15()
                    If Not Fehler Then DBAkt_15_16()
                    If Not Fehler Then DBAkt_16_17()
                    If Not Fehler Then DBAkt_17_18()

                Case 6

                    oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)

                    If Not Fehler Then DBAkt_6_7()

                    If Not Fehler Then DBAkt_7_8()

                    If Not Fehler Then DBAkt_8_9()

                    If Not Fehler Then DBAkt_9_10()

                    If Not Fehler Then DBAkt_10_11()

                    If Not Fehler Then DBAkt_11_12()

                    If Not Fehler Then DBAkt_12_13()

                    If Not Fehler Then DBAkt_13_14()

                    If Not Fehler Then DBAkt_14_15()
                    If Not Fehler Then DBAkt_15_16()
                    If Not Fehler Then DBAkt_16_17()
                    If Not Fehler Then DBAkt_17_18()

                Case 7

                    oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)

                    If Not Fehler Then DBAkt_7_8()

                    If Not Fehler Then DBAkt_8_9()

                    If Not Fehler Then DBAkt_9_10()

                    If Not Fehler Then DBAkt_10_11()

                    If Not Fehler Then DBAkt_11_12()

                    If Not Fehler Then DBAkt_12_13()

                    If Not Fehler Then DBAkt_13_14()

                    If Not Fehler Then DBAkt_14_15()
                    If Not Fehler Then DBAkt_15_16()
                    If Not Fehler Then DBAkt_16_17()
                    If Not Fehler Then DBAkt_17_18()


                Case 8

                    oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)

                    If Not Fehler Then DBAkt_8_9()

                    If Not Fehler Then DBAkt_9_10()

                    If Not Fehler Then DBAkt_10_11()

                    If Not Fehler Then DBAkt_11_12()

                    If Not Fehler Then DBAkt_12_13()

                    If Not Fehler Then DBAkt_13_14()

                    If Not Fehler Then DBAkt_14_15()
                    If Not Fehler Then DBAkt_15_16()
                    If Not Fehler Then DBAkt_16_17()
                    If Not Fehler Then DBAkt_17_18()

                Case 9


                    oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)

                    If Not Fehler Then DBAkt_9_10()

                    If Not Fehler Then DBAkt_10_11()

                    If Not Fehler Then DBAkt_11_12()

                    If Not Fehler Then DBAkt_12_13()

                    If Not Fehler Then DBAkt_13_14()

                    If Not Fehler Then DBAkt_14_15()
                    If Not Fehler Then DBAkt_15_16()
                    If Not Fehler Then DBAkt_16_17()
                    If Not Fehler Then DBAkt_17_18()

                Case 10

                    oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)

                    If Not Fehler Then DBAkt_10_11()

                    If Not Fehler Then DBAkt_11_12()

                    If Not Fehler Then DBAkt_12_13()

                    If Not Fehler Then DBAkt_13_14()

                    If Not Fehler Then DBAkt_14_15()
                    If Not Fehler Then DBAkt_15_16()
                    If Not Fehler Then DBAkt_16_17()
                    If Not Fehler Then DBAkt_17_18()

                Case 11

                    oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)

                    If Not Fehler Then DBAkt_11_12()

                    If Not Fehler Then DBAkt_12_13()

                    If Not Fehler Then DBAkt_13_14()

                    If Not Fehler Then DBAkt_14_15()
                    If Not Fehler Then DBAkt_15_16()
                    If Not Fehler Then DBAkt_16_17()
                    If Not Fehler Then DBAkt_17_18()

                Case 12

                    oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)

                    If Not Fehler Then DBAkt_12_13()

                    If Not Fehler Then DBAkt_13_14()

                    If Not Fehler Then DBAkt_14_15()
                    If Not Fehler Then DBAkt_15_16()
                    If Not Fehler Then DBAkt_16_17()
                    If Not Fehler Then DBAkt_17_18()

                Case 13

                    oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)

                    If Not Fehler Then DBAkt_13_14()

                    If Not Fehler Then DBAkt_14_15()
                    If Not Fehler Then DBAkt_15_16()
                    If Not Fehler Then DBAkt_16_17()
                    If Not Fehler Then DBAkt_17_18()

                Case 14

                    oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)

                    If Not Fehler Then DBAkt_14_15()
                    If Not Fehler Then DBAkt_15_16()
                    If Not Fehler Then DBAkt_16_17()
                    If Not Fehler Then DBAkt_17_18()

                Case 15

                    oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)

                    If Not Fehler Then DBAkt_15_16()
                    If Not Fehler Then DBAkt_16_17()
                    If Not Fehler Then DBAkt_17_18()

                Case 16

                    oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)
                    If Not Fehler Then DBAkt_16_17()
                    If Not Fehler Then DBAkt_17_18()

                Case 17

                    oDB.Sicherungskopie_inDBPfad_Versionswechsel(DB_Version)
                    If Not Fehler Then DBAkt_17_18()

                Case 18


                Case Is > 18
                    ' The message names the stored database version and the running program's
                    ' Major.Minor.Build, so the user can see which side is out of date.
                    Dim s As String = "Sie arbeiten mit einer für die verwendete Datenbank zu alten Programmversion. " & vbCrLf & "Datenbank-Version: " & DB_Version.ToString & "     Programm-Version: " & My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString & "." & My.Application.Info.Version.Build.ToString
                    Class_Fehler.Fehler(s)
                    Fehler = True
                    ' Leaves the method here so that the post-upgrade message below cannot run for
                    ' a newer database.
                    Exit Sub

            End Select

            ' DB_Version still holds the pre-upgrade value, so this is true only when an upgrade
            ' chain actually ran and no step set Fehler. Versions 1 to 3 fail this test because
            ' Fehler is already True.
            If DB_Version < DBVersion And Not Fehler Then
                MessageBox.Show("Datenbankupdate wurde durchgeführt.", "Datenbankupdate", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Opens the help topic for the new version from the program's help file, with the
                ' main form as the owner window.
                Help.ShowHelp(M_Prog.MainForm, M_Prog.HilfePfad, HelpNavigator.Topic, "neueversion.htm")

            End If

        End Sub


    End Class

End Namespace
