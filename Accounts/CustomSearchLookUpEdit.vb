Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraEditors.Repository

''' <summary>
''' A SearchLookUpEdit whose search text passes through the UpdateDisplayFilter event of its
''' Properties (RepositoryItemCustomSearchLookUpEdit) before it filters the list.
''' </summary>
Public Class CustomSearchLookUpEdit
    Inherits SearchLookUpEdit

    ''' <summary>
    ''' Returns the custom item type, which the cast in Properties below relies on.
    ''' </summary>
    Protected Overrides Function CreateRepositoryItem() As RepositoryItem
        Return New RepositoryItemCustomSearchLookUpEdit
    End Function

    ''' <summary>
    ''' Shadows the base Properties with the narrower type, so callers can reach UpdateDisplayFilter
    ''' and RaiseUpdateDisplayFilter.
    ''' </summary>
    Public Shadows ReadOnly Property Properties() As RepositoryItemCustomSearchLookUpEdit
        Get
            Return CType(MyBase.Properties, RepositoryItemCustomSearchLookUpEdit)
        End Get
    End Property

    Protected Overrides Function CreatePopupForm() As PopupGridLookUpEditForm
        ' The popup form is built with a reference to this editor.
        Return New CustomPopupSearchLookUpEditForm(Me)
    End Function

    ''' <summary>
    ''' Handlers are attached to and removed from Properties rather than the editor, so they are
    ''' stored on the repository item.
    ''' </summary>
    Public Custom Event UpdateDisplayFilter As DevExpress.XtraEditors.Controls.DisplayFilterEventHandler
        AddHandler(ByVal value As DevExpress.XtraEditors.Controls.DisplayFilterEventHandler)
            AddHandler Properties.UpdateDisplayFilter, value
        End AddHandler
        RemoveHandler(ByVal value As DevExpress.XtraEditors.Controls.DisplayFilterEventHandler)
            RemoveHandler Properties.UpdateDisplayFilter, value
        End RemoveHandler
        RaiseEvent(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.DisplayFilterEventArgs)
            ' A new DisplayFilterEventArgs is built from e.FilterText alone, so only the filter
            ' text reaches the handlers and sender is not passed on.
            Properties.RaiseUpdateDisplayFilter(New DisplayFilterEventArgs(e.FilterText))
        End RaiseEvent
    End Event
End Class
