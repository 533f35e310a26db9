Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

''' <summary>
''' Settings of CustomSearchLookUpEdit (also usable as a grid column editor). Its event
''' UpdateDisplayFilter lets a screen rewrite the text typed in the search box before the list is
''' filtered with it.
''' </summary>
Public Class RepositoryItemCustomSearchLookUpEdit
    Inherits RepositoryItemSearchLookUpEdit

    Public Event UpdateDisplayFilter As DevExpress.XtraEditors.Controls.DisplayFilterEventHandler

    ''' <summary>
    ''' Raised by CustomPopupSearchLookUpEditForm; e.FilterText takes what the handlers leave in it.
    ''' </summary>
    Public Sub RaiseUpdateDisplayFilter(ByVal e As DisplayFilterEventArgs)
        Dim args As New DevExpress.XtraEditors.Controls.DisplayFilterEventArgs(e.FilterText)
        If OwnerEdit Is Nothing Then
            RaiseEvent UpdateDisplayFilter(Me, args)
        Else
            RaiseEvent UpdateDisplayFilter(OwnerEdit, args)
        End If
        e.FilterText = args.FilterText
    End Sub

    Protected Overrides Function CreateEditorInstance() As BaseEdit
        Return New CustomSearchLookUpEdit
    End Function
End Class
