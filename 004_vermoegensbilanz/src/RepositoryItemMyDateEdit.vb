Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Registrator

''' <summary>
''' Einstellungen des Datumsfelds DateEditWK. RegisterMyDateEdit meldet den Editor "MyDateEdit"
''' mit diesen Einstellungen an; er zeigt immer den Vista-Kalender (MyVistaPopupDateEditForm).
''' </summary>
Public Class RepositoryItemMyDateEdit
    Inherits RepositoryItemDateEdit

    Public Const MyDateEditName As String = "MyDateEdit"

    Public Sub New()
        Me.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.True
    End Sub

    Public Shared Sub RegisterMyDateEdit()
        If Not EditorRegistrationInfo.Default.Editors.Contains(MyDateEditName) Then
            EditorRegistrationInfo.Default.Editors.Add(New EditorClassInfo(MyDateEditName, GetType(DateEditWK), GetType(RepositoryItemMyDateEdit)))
        End If
    End Sub

End Class
