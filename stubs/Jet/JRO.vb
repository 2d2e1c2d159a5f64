' Stand-in for JRO (Microsoft Jet and Replication Objects 2.6, COM): JetEngine.CompactDatabase as
' 004's Class_DB_Access.RepairAndCompactDatabase and Class_ADOX.JetCompactDatabase call it. It copies
' the source database into a new, compacted file and gives the copy the password that the
' destination connection string names (none when it names none).
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Namespace Global.JRO

    Public Class JetEngine

        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            OleDbConnection.Komprimieren(SourceConnection, Destconnection)
        End Sub

    End Class

End Namespace
