Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

''' <summary>
''' Kalender des Vista-Popups von DateEditWK; OK (OkClick) übernimmt das Datum ins Feld.
''' </summary>
Public Class MyVistaDateEditCalendar
    Inherits DateEditCalendar

    Public Sub New(ByVal properties As RepositoryItemDateEdit, ByVal editDate As Object)
        MyBase.New(properties, editDate)
    End Sub

End Class
