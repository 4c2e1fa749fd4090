''' <summary>
''' Rows that tests make through the data layer, the way the billing window stores them.
''' </summary>
Public Module TestData
    ''' <summary>
    ''' A bill of the given tests (name, rate) with its cash and bank payments and their acc_entry rows.
    ''' </summary>
    Public Sub Bill(ByVal refno As String, ByVal rdate As Date, ByVal damt As Double, ByVal pamt As Double, ByVal bank As Double, ByVal ParamArray tests() As Object)
        Dim tamt As Double = 0
        For i As Integer = 0 To tests.Length - 1 Step 2
            tamt += tests(i + 1)
            CLayer.executeUpdate("insert into bill_det values(?,?,?,?,?,'Nil','PATHOLOGY','Nil',0,'-')", refno, tests(i), i \ 2 + 1, tests(i + 1), New Date(1900, 1, 1))
        Next
        CLayer.executeUpdate("insert into patients values(?,?,?,'-',?,'Male',30,'Years','Dr. Test','9000000000',?,?,0,?,?,'Admin',0,?,'-','-',0,'-','-','Pending','No Scheme')",
                             refno, refno, rdate, "Mr. " & refno, tamt, damt, pamt, bank, rdate)
        If pamt > 0 Then CLayer.executeUpdate("insert into acc_entry(edate,ahead,incamt,expamt,edesc,ehead) values(?,'LabFees',?,0,?,'CASH')", rdate.Date, pamt, refno)
        If bank > 0 Then CLayer.executeUpdate("insert into acc_entry(edate,ahead,incamt,expamt,edesc,ehead) values(?,'LabFees',?,0,?,'Bank')", rdate.Date, bank, refno)
    End Sub
End Module
