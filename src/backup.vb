' Handles year-end housekeeping for an Access database file kept beside the executable. On load it
' proposes a business-year period. The first button records that period and carries stock
' quantities into opening balances, then enables Button4, which empties the issue and purchase
' tables. Backup and restore both first copy the live file into the DataBackup folder under
' today's date, so a restore also leaves the replaced data there. Database steps open the shared
' connection and close it in a Finally block.
Imports System.Data.OleDb
Imports System.IO
Public Class backup

    Private Sub backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        l1.Text = Now.Date
        Dim year As Integer = Now.Date.Year
        Dim month As Integer = Now.Date.Month
        ' Business years start in April: in February 2024 this gives 2023 and 2024, in April 2024
        ' it gives 2024 and 2025.
        If (month >= 4) Then
            y1.Text = year
            y2.Text = year + 1
        Else
            y1.Text = year - 1
            y2.Text = year
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ((y1.Text = "") Or (y2.Text = "")) Then
            MsgBox(" Wrong Business Year ")
            Exit Sub
        End If
        ' The period text, for example "2024-2025", is the key looked up and stored in busi_year,
        ' so edited box values are used as typed.
        Dim period As String = y1.Text + "-" + y2.Text
        If MessageBox.Show(" Confirm Stock Table Updation.", "Confirm", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        Try
            ' Fill runs the existence check before the connection is opened, and its row count
            ' decides whether any update happens.
            st = "select * from busi_year where period=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@period", Trim(period))
            Dim ds As New DataSet
            Dim rows As Integer
            rows = adp.Fill(ds, "busi")
            cn.Open()
            ' An already recorded period skips both the insert and the stock update, so a second
            ' run does not reset opening balances to later quantities. The success message and
            ' enabling Button4 still follow.
            If rows <> 0 Then
                MsgBox(" The Business Year is Upto Date.")
            Else
                ' The insert relies on busi_year's column order: the period first, then the
                ' literal 'Yes'.
                st = "insert into busi_year values(?,'Yes')"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@period", period)
                cmd.ExecuteNonQuery()
                ' With no WHERE clause, every stock row's open_bal becomes its current quantity,
                ' carrying the closing stock forward.
                st = "update stock set open_bal=quantity"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            End If
            MsgBox(" Database Updated.")
            Button4.Enabled = True
        Catch ex As Exception
            MsgBox(" Database error" + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub backups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backups.Click
        Dim fn1 As String
        Dim failed As Integer = 0
        Try
            MsgBox(Application.StartupPath)
            ' A dated safety copy is made before the folder dialog opens. Overwrite is True, so
            ' copies made on the same day replace each other. Slashes in the date text are
            ' replaced so it can sit in a file name.
            My.Computer.FileSystem.CopyFile(System.Windows.Forms.Application.StartupPath + "\Account-1819.mdb", System.Windows.Forms.Application.StartupPath + "\DataBackup\Account-1819_" + Replace(Now.Date, "/", "-") + ".mdb", True)
            If fd1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim fdir As String
                fdir = fd1.SelectedPath
                fn1 = fdir + "\" + "Account-1819_" + Replace(Now.Date, "/", "-") + ".mdb"
                ' This inner Try separates a failed copy to the chosen folder ("BackUp Failure")
                ' from errors in the first copy or the dialog, which reach the outer "File Error".
                Try
                    My.Computer.FileSystem.CopyFile(System.Windows.Forms.Application.StartupPath + "\Account-1819.mdb", fn1, True)
                    failed = 0
                Catch ex As Exception
                    failed = 1
                End Try
                If failed = 1 Then
                    MsgBox(" BackUp Failure. ")
                    Exit Sub
                End If
                MsgBox("Successfully BackUp Completed. Backup File=" + fn1)
            End If
        Catch ex As Exception
            MsgBox(" File Error.")
        Finally
        End Try
    End Sub

    Private Sub restores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles restores.Click
        Dim failed As Integer = 0
        Try
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim fn As String
                fn = OpenFileDialog1.FileName
                ' The default button is Cancel (Button2), so pressing Enter does not overwrite the
                ' data file.
                If MessageBox.Show("Old data file will be destroyed. Confirm to Restore?", "Restore ", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then

                    Try
                        ' Both copies share one Try, so if saving the current file fails, the
                        ' selected file is not copied over it.
                        My.Computer.FileSystem.CopyFile(System.Windows.Forms.Application.StartupPath + "\Account-1819.mdb", System.Windows.Forms.Application.StartupPath + "\DataBackup\Account-1819_" + Replace(Now.Date, "/", "-") + ".mdb", True)
                        My.Computer.FileSystem.CopyFile(fn, System.Windows.Forms.Application.StartupPath + "\Account-1819.mdb", True)
                    Catch ex As Exception
                        failed = 1
                    End Try
                    If failed = 1 Then
                        MsgBox(" Restore Failure. ")
                        Exit Sub
                    End If
                    MsgBox("Successfully Restore Completed. Restore From=" + fn)
                End If
            End If
        Catch ex As Exception
            MsgBox(" File Error.")
        Finally
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ' The item tables are emptied before their master tables.
            If MessageBox.Show(" Have You Backuped? All Old Records of Last Business Year will be Deleted Permanently.", "Confirm", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            cn.Open()
            st = "delete from Issue_Item"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "delete from Issue_Master"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "delete from Purchase_Item"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "delete from Purchase_Master"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            MsgBox("DataBase is Ready for New Business Year.", MsgBoxStyle.Information, "Information")
            ' The form closes only after all four deletes succeed; the Finally block still closes
            ' the connection.
            Me.Close()
        Catch ex As Exception
            MsgBox(" Database error")
        Finally
            cn.Close()
        End Try
    End Sub
End Class
