''' <summary>
''' Base form of the screens: a DevExpress XtraForm. The screens set its Appearance in their
''' designer files and add nothing of it.
''' </summary>
Public Class frm_base
    Inherits DevExpress.XtraEditors.XtraForm
End Class
