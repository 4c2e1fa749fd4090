Public Class FrmDataClear

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click

        Dim fdate As Date

        ' The picked date must be strictly earlier than ten days back, so today minus ten is
        ' refused.
        fdate = DateAdd(DateInterval.Day, -10, Date.Today)

        If Dtp1.Value < fdate Then

            If MsgBox("You are going to clear the data before " & Format(Dtp1.Value, "dd-MMM-yyyy") & " and " & vbCrLf & "Do you want to continue ?", vbQuestion + vbCritical + vbYesNo, "Data Clear") = MsgBoxResult.Yes Then

                ODBCCLayer.CLayer.beginTrans()
                ' A registered patient stays while a bill after the chosen day carries its id.
                ODBCCLayer.CLayer.exeUpdate("delete from patient_mas where pid not in (select pid from patients where rdate>=?)", Dtp1.Value.Date.AddDays(1))
                ' The <= comparison also removes rows dated on the chosen day. A bill's rdate holds the
                ' time of billing, so its bound is the last second of that day.
                ODBCCLayer.CLayer.exeUpdate("delete from patients where rdate<=#" & Format(Dtp1.Value, "dd-MMM-yyyy") & " 23:59:59#")
                ODBCCLayer.CLayer.exeUpdate("delete from drdeptref where bdate<=#" & Format(Dtp1.Value, "dd-MMM-yyyy") & "#")
                ODBCCLayer.CLayer.exeUpdate("delete from acc_entry where edate<=#" & Format(Dtp1.Value, "dd-MMM-yyyy") & "#")
                ODBCCLayer.CLayer.commitTrans()

            End If
        Else
            MsgBox("You  can delete data befor 10 days only.", MsgBoxStyle.Information, "Data Clear")
            Dtp1.Focus()
            Exit Sub
        End If

    End Sub

    Private Sub FrmDataClear_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting at today means OK is refused until the date is moved back more than ten days.
        Dtp1.Value = Date.Today
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
