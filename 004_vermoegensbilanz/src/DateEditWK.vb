' A date editor derived from the DevExpress DateEdit. It enters dates with an advancing-caret
' mask, exposes its settings as RepositoryItemMyDateEdit, opens MyVistaPopupDateEditForm in Vista
' display mode and clears its value on Delete.
Option Explicit On 

Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraEditors.Mask
Imports System.Windows.Forms

Public Class DateEditWK
    Inherits DateEdit

    ''' <summary>
    ''' Runs once before the first instance is created, so the custom repository item is registered
    ''' before any DateEditWK is built.
    ''' </summary>
    Shared Sub New()
        RepositoryItemMyDateEdit.RegisterMyDateEdit()
    End Sub

    Public Sub New()
        MyBase.New()
        Me.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTimeAdvancingCaret
    End Sub

    ''' <summary>
    ''' DevExpress uses this name to match the editor with its registered repository item.
    ''' </summary>
    Public Overrides ReadOnly Property EditorTypeName() As String
        Get
            Return "MyDateEdit"
        End Get
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
        Public Shadows ReadOnly Property Properties() As RepositoryItemMyDateEdit
        Get
            ' The cast requires the base to hold a RepositoryItemMyDateEdit; any other type throws
            ' InvalidCastException.
            Return CType(MyBase.Properties, RepositoryItemMyDateEdit)
        End Get
    End Property
    Protected Overrides Function CreatePopupForm() As PopupBaseForm
        If Properties.IsVistaDisplayModeInternal() Then
            Return New MyVistaPopupDateEditForm(Me)
        End If
        Return MyBase.CreatePopupForm()
    End Function
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        ' Delete clears the date to Nothing and marks the key as handled, so the base editor does
        ' not process it as well.
        If (e.KeyCode = Keys.Delete) Then
            Me.EditValue = Nothing
            e.Handled = True
        Else
            MyBase.OnKeyDown(e)
        End If
    End Sub
End Class
