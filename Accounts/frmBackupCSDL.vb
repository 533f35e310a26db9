Imports System.Data.SqlClient
''' <summary>
''' Backs up the database Ketoan1 to a file with BACKUP DATABASE; the path is one of the database
''' server's machine.
''' </summary>
Public Class frmBackupCSDL
    Inherits frm_base
    Private Sub frmBackupCSDL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default is a file in the program's folder, named to the minute. Two backups in the
        ' same minute therefore share the default name.
        txtFile.Text = IO.Path.Combine(Application.StartupPath, "Ketoan1_" & Format(Now, "yyyyMMdd_HHmm") & ".bak")
    End Sub

    Private Sub btnChon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChon.Click
        Dim dlg As New SaveFileDialog
        dlg.Filter = "Backup|*.bak"
        dlg.FileName = IO.Path.GetFileName(txtFile.Text)
        ' The dialog browses this machine, yet BACKUP DATABASE writes the file on the server's
        ' disk.
        If dlg.ShowDialog = DialogResult.OK Then txtFile.Text = dlg.FileName
    End Sub

    Private Sub btnSaoLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaoLuu.Click
        If txtFile.Text.Trim = "" Then Exit Sub
        ' The database name is joined into the text because it cannot be a parameter, while the
        ' file path can. WITH INIT overwrites any backup sets already in the file.
        Dim cmd As New SqlCommand("BACKUP DATABASE " & P_Database & " TO DISK = @file WITH INIT", CnnKetoan)
        cmd.Parameters.AddWithValue("@file", txtFile.Text.Trim)
        ' A timeout of 0 means no limit, so the form waits until the backup finishes.
        cmd.CommandTimeout = 0
        Try
            cmd.ExecuteNonQuery()
            MsgBox("Đã sao lưu dữ liệu vào " & txtFile.Text.Trim)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
End Class
