''' <summary>
''' The data layer and the Jet stand-in, through the program's own statements.
''' </summary>
Public Class DataLayerTests

    <Fact>
    Public Sub InitHeadsInsertsTheHeadsOnceAndSwallowsTheDuplicates()
        ' Clearing the three heads first means the count at the end starts from zero, whatever
        ' earlier runs left in acc_master.
        CLayer.executeUpdate("delete from acc_master where ahead in (?,?,?)", AccData.PurchaseHead, AccData.LabFeesHead, AccData.LabFeesBal)
        Using boxes As New MsgBoxes()
            AccData.initHeads()
            AccData.initHeads()
            ' The second call finds the heads already present and must show no box, so exactly one
            ' box stays recorded from the first call.
            Assert.Equal(1, boxes.Shown.Count)
            Assert.Contains("Accounts Init", boxes.Text)
        End Using
        ' Two calls still leave three rows, not six, so the duplicate inserts of the second call
        ' added nothing.
        Assert.Equal(3L, CLng(CLayer.getValue("select count(*) from acc_master where ahead in (?,?,?)", AccData.PurchaseHead, AccData.LabFeesHead, AccData.LabFeesBal)))
    End Sub

    <Fact>
    Public Sub BillLimitQueryFindsABillSetPastItsQuota()
        Const query As String = "select * from bill_set where nfrom>nupto"
        ' Before the insert no row may have nfrom above nupto, or the later True would prove
        ' nothing.
        Assert.False(CLayer.check(query))
        ' nfrom 11 past nupto 10 is the smallest quota overrun; byear 'T' marks the row for
        ' cleanup.
        CLayer.executeUpdate("insert into bill_set(ncurr,byear,subtext,status,nfrom,nupto) values(11,'T','T',0,11,10)")
        Try
            Assert.True(CLayer.check(query))
        Finally
            ' Runs even when the assertion fails, so the stray bill_set row never leaks into other
            ' tests.
            CLayer.executeUpdate("delete from bill_set where byear='T'")
        End Try
    End Sub

    <Fact>
    Public Sub DashboardCountsTheChosenDayAndSumsItsBalances()
        Dim day As New Date(2031, 2, 10)
        ' Tests total 600+400=1000; taking off 100, 500 and 200 leaves 200 due, and 500 cash plus
        ' 200 bank makes the 700 collected.
        TestData.Bill("D1/1", day.AddHours(10), 100, 500, 200, "CBC", 600, "ESR", 400)
        ' Dated the next day, so it must add nothing: one bill and two tests come only from D1/1.
        TestData.Bill("D1/2", day.AddDays(1).AddHours(10), 0, 0, 0, "LFT", 300)
        Using f As New FrmMain
            f.Dtp1.SetDate(day)
            f.loadpatients()
            Assert.Equal("1", f.LabTotBill.Text)
            Assert.Equal("2", f.LabTotTest.Text)
            Assert.Equal("2", f.LabResPending.Text)
            Assert.Equal("200.00", f.LabDayDue.Text)
            Assert.Equal("500.00", f.LabBillCash.Text)
            Assert.Equal("200.00", f.LabBillBank.Text)
            Assert.Equal("700.00", f.LabTotColl.Text)
        End Using
    End Sub

    <Theory>
    <InlineData("select #05-Mar-2024#", "2024-03-05 00:00:00")>
    <InlineData("select #05-Mar-2024 23:59:59 AM#", "2024-03-05 23:59:59")>
    <InlineData("select #05-Mar-2024 02:07:09 PM#", "2024-03-05 14:07:09")>
    <InlineData("select #5/Sept/2024 12:00:00 AM#", "2024-09-05 00:00:00")>
    <InlineData("select 'ab' & null & 'c'", "abc")>
    <InlineData("select 'ab' + 'c' + cstr(35)", "abc35")>
    <InlineData("select 2 + 3", "5")>
    <InlineData("select left('Male',1)", "M")>
    <InlineData("select val('12abc')", "12")>
    <InlineData("select format(#05-Mar-2024#,'MMM-yyyy')", "Mar-2024")>
    <InlineData("select format(#05-Mar-2024#,'dd-MMM-yyyy')", "05-Mar-2024")>
    <InlineData("select CDATE(format(#05-Mar-2024#,'MMM-yyyy'))", "2024-03-01 00:00:00")>
    <InlineData("select Now() > #01-Jan-2020#", "1")>
    <InlineData("select count(*) from user_mas where uname='ADMIN'", "1")>
    Public Sub JetDialectIsTranslated(ByVal sql As String, ByVal expected As String)
        ' Each Jet form (#date# literals, & over null, format, val, cstr, CDATE) goes through
        ' getValue and is compared as text, so a true comparison reads "1".
        Assert.Equal(expected, Convert.ToString(CLayer.getValue(sql)))
    End Sub

    <Fact>
    Public Sub SelectAliasIsReusedAndDatesComeBackAsDates()
        TestData.Bill("D2/1", New Date(2031, 3, 1, 9, 0, 0), 50, 300, 0, "CBC", 500)
        ' namt is defined and reused in the same select list: (500-50)-300 gives bamt 150.
        Dim r As DataRow = CLayer.getDataRow("select rdate,(tamt-damt) as namt,pamt,namt-pamt as bamt from patients where refno='D2/1'")
        ' rdate must come back as a Date equal to the stored time, not as text.
        Assert.Equal(New Date(2031, 3, 1, 9, 0, 0), r("rdate"))
        Assert.Equal(150.0, CDbl(r("bamt")))
    End Sub
End Class
