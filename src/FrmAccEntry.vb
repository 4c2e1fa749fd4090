Imports ODBCCLayer.CLayer

''' <summary>
''' One account entry (acc_entry): a date, a head from acc_master, an income or an expense amount,
''' a description and the cash or bank it went through.
''' </summary>
Public Class FrmAccEntry

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Dispose()
    End Sub

    Private Sub FrmAccEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dtp1.Value = Date.Today
        ' The Bank group's heads are where money goes (as in billing), not what it is for; the bill
        ' fee heads are written by billing and receipts, and leave with their bills.
        fillList(CmbHead, "select ahead from acc_master where agroup<>'Bank' and ahead<>? and ahead<>? order by ahead", AccData.LabFeesHead, AccData.LabFeesBal)
        fillList(CmbPMode, "select ahead from acc_master WHERE agroup='Bank' order by ahead")
        CmbPMode.Items.Insert(0, "CASH")
        CmbPMode.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' A Payment head is an expense and a Receipt head an income; the choice can still be changed.
    ''' </summary>
    Private Sub CmbHead_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbHead.SelectedIndexChanged
        If CStr(getValue("select atype from acc_master where ahead=?", CmbHead.Text)) = "Payment" Then
            RbPayment.Checked = True
        Else
            RbReceipt.Checked = True
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If CmbHead.Text = "" Then
            MsgBox("Select an account head", MsgBoxStyle.Information, "Save")
            CmbHead.Focus()
            Exit Sub
        End If
        If Not IsNumeric(TxtAmt.Text) OrElse Val(TxtAmt.Text) <= 0 Then
            MsgBox("Enter a valid amount", MsgBoxStyle.Information, "Save")
            TxtAmt.Focus()
            Exit Sub
        End If
        If TxtDesc.Text.Trim = "" Then TxtDesc.Text = "-"

        If MsgBox("Do you want to save ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Save") <> MsgBoxResult.Yes Then Exit Sub

        Dim inc, exp As Double
        If RbPayment.Checked Then
            exp = CDbl(TxtAmt.Text)
        Else
            inc = CDbl(TxtAmt.Text)
        End If
        ' Dates are stored at midnight, as the day views compare them with edate = #date#.
        executeUpdate("insert into acc_entry(edate,ahead,incamt,expamt,edesc,ehead) values(?,?,?,?,?,?)",
                      Dtp1.Value.Date, CmbHead.Text, inc, exp, TxtDesc.Text, CmbPMode.Text)
        TxtAmt.Text = ""
        TxtDesc.Text = ""
        TxtAmt.Focus()
    End Sub
End Class
