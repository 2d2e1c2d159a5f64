''' <summary>
''' Loads the price rows of one security from table Kurse, newest dat_Datum first, into a DataTable
''' through Class_DBTabelle; an empty GUID returns Nothing without querying.
''' </summary>
Public Class Class_Kurse

    Dim ID_WP As Guid
    Dim oKurse, oWKurse As Class_DBTabelle
    Dim SQL As String = ""

    Public Function Kurse_laden(ByVal ID_WP1 As Guid) As DataTable

        ID_WP = ID_WP1
        If ID_WP = Guid.Empty Then
            Return Nothing
        End If

        oKurse = New Class_DBTabelle("Kurse", oDB.Conn)

        SQL = " SELECT * " & _
               " FROM Kurse " & _
                " WHERE ID__IDWP = {Guid {" & ID_WP.ToString & "}} " & _
                " ORDER BY dat_Datum DESC"

        oKurse.DT_aus_DB_fuellen(SQL, False)
        Return oKurse.Get_DT

    End Function
End Class
