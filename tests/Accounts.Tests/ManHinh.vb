Imports System.Data.SqlClient
Imports System.Reflection
Imports Accounts

''' <summary>What the test classes share to work the program's screens and its database.</summary>
Friend Module ManHinh
    ''' <summary>A control or field of a screen, by name (the designer's fields are Friend).</summary>
    Function O(ByVal f As Object, ByVal ten As String) As Object
        Const co As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase
        Dim p As PropertyInfo = f.GetType().GetProperty(ten, co)
        If p IsNot Nothing Then Return p.GetValue(f)
        Return f.GetType().GetField(ten, co).GetValue(f)
    End Function

    ''' <summary>Clicks the button nut of a screen.</summary>
    Sub Bam(ByVal f As Object, ByVal nut As String)
        CType(O(f, nut), Button).PerformClick()
    End Sub

    ''' <summary>Opens item muc of menu nhom of the main window; gives the screen it opened.</summary>
    Function MoMenu(ByVal main As frmMain, ByVal nhom As String, ByVal muc As String) As Form
        Dim m As ToolStripMenuItem = main.MainMenuStrip.Items.Cast(Of ToolStripMenuItem)().First(Function(i) i.Text = nhom)
        m.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = muc).PerformClick()
        Return main.OwnedForms.Last()
    End Function

    ''' <summary>A command on the program's connection, with thamSo as @p0, @p1 ...</summary>
    Function Lenh(ByVal sql As String, ParamArray ByVal thamSo() As Object) As SqlCommand
        Dim cmd As New SqlCommand(sql, CnnKetoan)
        For i As Integer = 0 To thamSo.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, thamSo(i))
        Next
        Return cmd
    End Function

    ''' <summary>Runs SQL with thamSo as @p0, @p1 ...</summary>
    Sub Chay(ByVal sql As String, ParamArray ByVal thamSo() As Object)
        Lenh(sql, thamSo).ExecuteNonQuery()
    End Sub

    ''' <summary>The rows of a query with thamSo as @p0, @p1 ...</summary>
    Function Bang(ByVal sql As String, ParamArray ByVal thamSo() As Object) As DataTable
        Dim dt As New DataTable
        Call New SqlDataAdapter(Lenh(sql, thamSo)).Fill(dt)
        Return dt
    End Function

    ''' <summary>How many rows a query gives.</summary>
    Function Dem(ByVal sql As String) As Integer
        Return Load_DataTable(sql, CnnKetoan).Rows.Count
    End Function

    ''' <summary>The values of column ten of each row, as text.</summary>
    Function Cot(ByVal dt As DataTable, ByVal ten As String) As String()
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) Convert.ToString(r(ten))).ToArray()
    End Function

    ''' <summary>A click on a control (its OnClick).</summary>
    Sub Nhap(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>A double click on a control (its OnDoubleClick).</summary>
    Sub HaiLan(ByVal c As Control)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>A key pressed on the form (its KeyPreview handlers), e.g. Keys.Control Or Keys.P.</summary>
    Sub Phim(ByVal f As Form, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(k)})
    End Sub
End Module
