''' <summary>
''' Declares ReportDatenLesen, which takes a DataTable by reference so the implementer can fill or
''' replace it, plus a Byte selector.
''' </summary>
Interface iVVReportDaten

    Sub ReportDatenLesen(ByRef DT_Report As System.Data.DataTable, ByVal bInhaberx As Byte)

End Interface
