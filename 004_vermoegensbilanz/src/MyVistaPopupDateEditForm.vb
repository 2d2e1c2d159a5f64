' The Vista-style popup that DateEditWK opens, using MyVistaDateEditCalendar in place of the base
' calendar.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Popup

Public Class MyVistaPopupDateEditForm
    Inherits VistaPopupDateEditForm

    Public Sub New(ByVal ownerEdit As DateEdit)
        MyBase.New(ownerEdit)
    End Sub
    Protected Overrides Function CreateCalendar() As DateEditCalendar
        ' The calendar starts from the owner's properties and current value, and its OkClick goes
        ' to the form's OnOkClick, so confirming a date is handled by the popup form.
        Dim calendar As MyVistaDateEditCalendar = New MyVistaDateEditCalendar(OwnerEdit.Properties, OwnerEdit.EditValue)
        AddHandler calendar.OkClick, AddressOf OnOkClick
        Return calendar
    End Function
End Class
