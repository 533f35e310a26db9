' Lets the search lookup popup's filter text be changed before it is applied: the text is wrapped
' in a DisplayFilterEventArgs, the custom repository item raises its event, and the base receives
' the result.
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraEditors
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Win

Public Class CustomPopupSearchLookUpEditForm
    Inherits PopupSearchLookUpEditForm
    Public Sub New(ByVal edit As SearchLookUpEdit)
        MyBase.New(edit)
    End Sub
    Protected Overrides Sub UpdateDisplayFilter(ByVal displayFilter As String)
        Dim e As New DisplayFilterEventArgs(displayFilter)
        Properties.RaiseUpdateDisplayFilter(e)
        ' Passes e.FilterText rather than displayFilter, so a handler's replacement takes effect.
        MyBase.UpdateDisplayFilter(e.FilterText)
    End Sub
    Public Shadows ReadOnly Property Properties() As RepositoryItemCustomSearchLookUpEdit
        Get
            Return TryCast(MyBase.Properties, RepositoryItemCustomSearchLookUpEdit)
        End Get
    End Property
End Class
