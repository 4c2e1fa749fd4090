' Backs up the application's Access database into a folder the user picks, and checks a backup
' byte by byte against the source. The folder comes from a folder dialog or from the stored
' back_up_path setting. The copy step saves the backup time and folder back to the database. Both
' the copy and the check build the timestamped file name from the current clock.
Imports System.IO

Public Class FrmBackup

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try

            ' An empty path stops the handler before any file is touched and moves focus to the
            ' folder picker.
            If Txt1.Text.Trim = "" Then
                MsgBox("Select a backup location")
                Button1.Focus()
                Exit Sub
            End If


            Dim srcFile, destFile As String
            srcFile = Application.StartupPath + "\labdb2017.mdb"


            ' Day and month are not padded, but the time is: day 5, month 3 at 09:07:03 gives
            ' dbup5_3_, then the year, then _090703.
            destFile = "dbup" + DateTime.Today.Day.ToString + "_" + DateTime.Today.Month.ToString + "_" + DateTime.Today.Year.ToString + "_" + Format(Now.Hour, "00") + Format(Now.Minute, "00") + Format(Now.Second, "00")


            ' Txt1 must end with a path separator, which the folder picker adds, because the file
            ' name is appended to it directly.
            FileCopy(srcFile, Txt1.Text & destFile & ".mdb")


            ODBCCLayer.CLayer.executeUpdate("update datetable set date_value=Now() where date_type='last_backup'")
            ' Single quotes are doubled so that a path containing one stays a valid SQL string
            ' literal.
            ODBCCLayer.CLayer.executeUpdate("update datatable set datavalue='" & Replace(Txt1.Text, "'", "''") & "' where datakey='back_up_path'")
            Me.Close()
            Exit Sub

        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If FBDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Txt1.Text = FBDlg.SelectedPath & "\"
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub


    Private Sub FrmBackup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim res As String
        res = ODBCCLayer.CLayer.getValue("select datavalue from datatable where datakey='back_up_path'")

        ' A stored value of three characters or fewer counts as no saved path.
        If res.Length > 3 Then
            Txt1.Text = res
        Else
            Txt1.Text = ""
        End If

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim Res As Boolean = True
        Dim Fstream As FileStream
        Dim NewFile As FileStream

        Dim bytes As Integer
        Dim file2bytes As Integer
        Dim srcFile, destFile As String
        srcFile = Application.StartupPath + "\labdb2017.mdb"


        destFile = "dbup" + DateTime.Today.Day.ToString + "_" + DateTime.Today.Month.ToString + "_" + DateTime.Today.Year.ToString + "_" + Format(Now.Hour, "00") + Format(Now.Minute, "00") + Format(Now.Second, "00")


        Try

            Fstream = New System.IO.FileStream(srcFile, FileMode.Open)
            ' FileMode.Open throws if no file with this name exists, and the catch reports that as
            ' a failed check.
            NewFile = New System.IO.FileStream(Txt1.Text & destFile & ".mdb", FileMode.Open)

            Do
                ' Read one byte from each file.
                bytes = Fstream.ReadByte
                ' ReadByte returns -1 at end of file, so a file that ends first shows up as a
                ' mismatch.
                file2bytes = NewFile.ReadByte
                ' Compare the values and exit the block if EOF is reached, or if the bytes do not match.
                If bytes <> file2bytes Then
                    MsgBox("Files are not equal; contents are different.")
                    Res = False
                    Exit Do
                End If
            Loop Until bytes = -1

            Fstream.Close()
            NewFile.Close()


        Catch ex As Exception

            MsgBox("Files are not equal." & ex.ToString)
            Res = False

        End Try

        ' On success, End terminates the whole application, not just this form.
        If Res = True Then
            MsgBox("Backup completed successfully")
            End
        Else
            MsgBox("Backup failed")
        End If
    End Sub
End Class
