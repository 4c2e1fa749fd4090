Imports ODBCCLayer

Partial Public Class FrmResults
    Inherits System.Windows.Forms.Form

    Private Sub Dgv_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv.CellValueChanged
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Panel1.Top = Panel2.Top
        Panel1.Left = Panel2.Left
        Panel1.Visible = True
        Panel1.Enabled = True
        TxtUnit.Focus()
    End Sub

    Private Sub CmbLabName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbLabName.Click
        ' Marks that the user opened the lab list, so the selection handler below acts only on a
        ' user's pick and not on selection changes made from code.
        labPickedByClick = True

    End Sub

    Private Sub CmbLabName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbLabName.SelectedIndexChanged
        ' Needs the flag and a selected row in v1, whose second column holds the item name.
        If labPickedByClick AndAlso v1.SelectedItems.Count > 0 Then
            Dim iname As String = v1.SelectedItems(0).SubItems(1).Text
            If MsgBox("Are you sure to send " & iname & " to " & CmbLabName.Text & " ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Outsite Test") = MsgBoxResult.Yes Then
                ' Single quotes are doubled so names can sit inside the SQL literals; the
                ' confirmation shows only when exactly one bill_det row changed.
                If CLayer.executeUpdate("UPDATE bill_det SET col_lab='" & CmbLabName.Text.Replace("'", "''") & "'  where iname='" & iname.Replace("'", "''") & "' AND billno='" & Me.TxtRefNo.Text.Replace("'", "''") & "'") = 1 Then
                    showMessage(iname & " send to " & CmbLabName.Text & ".")
                End If
                ' The flag is cleared only after a Yes answer.
                labPickedByClick = False
            End If
        End If
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick shrinks the bar by 3 pixels, so a 300-pixel bar empties after 100 ticks.
        PanelMsgAnimated.Width -= 3
        If (PanelMsgAnimated.Width <= 0) Then
            PanelMsg.Visible = False
            Timer1.Enabled = False
            ' The width is restored so the next showMessage starts from a full bar.
            PanelMsgAnimated.Width = PanelMsg.Width
        End If
    End Sub


    ''' <summary>
    ''' Starting Timer1 begins the countdown that hides the message.
    ''' </summary>
    Public Sub showMessage(ByVal txt As String)
        PanelMsgLabel.Text = txt
        PanelMsg.Visible = True
        Timer1.Enabled = True
    End Sub

    Private Sub PanelMsgLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelMsgLabel.Click
        ' A click dismisses the message early and resets the bar just as the timer does at the
        ' end.
        PanelMsg.Visible = False
        Timer1.Enabled = False
        PanelMsgAnimated.Width = PanelMsg.Width
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Dim frm As New FrmRTFResult
        frm.Show()
    End Sub

    Private Sub ImgTel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgTel.Click

    End Sub
End Class
