''' <summary>
''' Declares Get_Umsaetze_Unreg: a date range, a Byte, an account string, a direction Byte and two
''' flags go in, and rows come back through a ByRef DataTable.
''' </summary>
Interface iVV_Umsaetze_unreg

    Sub Get_Umsaetze_Unreg(ByVal dAb As Date, ByVal dBis As Date, ByVal bInhaber As Byte, ByVal sKontoNr As String, ByVal ein1aus2einaus0 As Byte, ByVal NurKapitalErtraege As Boolean, ByVal MitThesaurierende As Boolean, ByRef DT_Ums As DataTable)

End Interface
