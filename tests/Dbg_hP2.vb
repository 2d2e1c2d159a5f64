Imports vermoegensbilanz
Imports Xunit
Public Class Dbg_Konten
    <Fact>
    Public Sub Spalten()
        Test_004_Formulare.Starten()
        Dim f As New Form_Girokonto
        Dim ot As New Class_DBTabelle("EinAusEinzeln", M_Prog.oDB.Conn)
        ot.DT_aus_DB_fuellen("Select * From EinAusEinzeln WHERE ID__idFremd={Guid {" & Guid.NewGuid.ToString & "}}", False)
        Console.WriteLine("DT cols " & ot.Get_DT.Columns.Count & " bc " & (f.DGV_Ertraege.BindingContext IsNot Nothing) & " parent " & (f.DGV_Ertraege.Parent IsNot Nothing).ToString & " formbc " & (f.BindingContext IsNot Nothing))
        f.DGV_Ertraege.DataSource = ot.Get_DT
        Console.WriteLine("DGV cols " & f.DGV_Ertraege.Columns.Count & " auto " & f.DGV_Ertraege.AutoGenerateColumns)
        Dim t As Control = f.DGV_Ertraege
        While t IsNot Nothing
            Console.WriteLine(t.Name & " " & t.GetType.Name)
            t = t.Parent
        End While
    End Sub
End Class
