Imports ODBCCLayer.CLayer
Public Class AccData
    ''' <summary>
    ''' Each of these three account head names goes into acc_master as a row of its own when
    ''' initHeads runs.
    ''' </summary>
    Public Shared PurchaseHead As String = "LabPurchase"
    Public Shared LabFeesHead As String = "LabFees"
    Public Shared LabFeesBal As String = "LabFees(Balance)"

    Public Shared Sub DATECHECK(ByVal d As Date)

    End Sub

    Public Shared Sub bno_check()

        ' If any bill_set row has a start number above its end number, that range is reversed. End
        ' then stops the whole application at once, and no other integrity check runs.
        If check("select * from bill_set where nfrom>nupto") Then
            MsgBox("System error : check bill integrity ", MsgBoxStyle.Critical, "Error")
            End
        End If
    End Sub

    Public Shared Sub initHeads()
        ' When one insert throws, the inserts after it and the "Accounts Init" message are
        ' skipped, and the error is dropped without notice.
        Try
            executeUpdate("insert into acc_master values('" & PurchaseHead & "','Purchase','Payment')")
            executeUpdate("insert into acc_master values('" & LabFeesHead & "','Lab Fee','Receipt')")
            executeUpdate("insert into acc_master values('" & LabFeesBal & "','Lab Fee','Receipt')")
            MsgBox("Accounts Init")
        Catch ex As Exception

        End Try
    End Sub

End Class
