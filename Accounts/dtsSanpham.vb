''' <summary>
''' The product data set placed on frmPhieuXN and FRM_THONGKELSPHIEU_CT. The screens read no table
''' of it.
''' </summary>
Public Class dtsSanpham
    Inherits DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dtsSanpham"
    End Sub
End Class
