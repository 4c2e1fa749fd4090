''' <summary>
''' The masters, settings and accounts windows: tests and their parameters, outside labs, users,
''' result settings, account heads, account entries and their views.
''' </summary>
Public Class MastersTests

    ''' <summary>
    ''' The parameter editor the test master has just opened.
    ''' </summary>
    Private Shared Function ItemForm() As FrmTestItemss
        ' Single() throws unless exactly one parameter editor is open, so each use expects the
        ' editor opened by the last Add or Edit click to still be showing, and any earlier editor
        ' to have been closed with BtnClose.
        Return Application.OpenForms.OfType(Of FrmTestItemss)().Single()
    End Function

    ''' <summary>
    ''' Turns each result row into one string by joining its values' ToString with "|", so whole
    ''' rows compare as plain text; the values fill the query's "?" placeholders in order.
    ''' </summary>
    Private Shared Function Rows(ByVal sql As String, ByVal ParamArray values() As Object) As List(Of String)
        ' A DBNull value becomes an empty string here, and numbers appear in their default
        ' ToString form, so a rate of 150 reads as "150".
        Return CLayer.getDataTable(sql, values).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) v.ToString()))).ToList()
    End Function

#Region "Tests and their parameters"
    <Fact>
    Public Sub ATestWithItsParametersIsOfferedToBillingAndResultEntry()
        Using boxes As New MsgBoxes()
            Dim f As New FrmTestBillItems
            f.Show()
            Try
                f.Button1.PerformClick()
                f.TxtIName.Text = "M8 Blood Sugar"
                f.CmbCateg.Text = "M8 Biochemistry"
                f.CmbDept.Text = "PATHOLOGY"
                f.TxtRate.Text = "150"
                f.TxtRate2.Text = "120"
                f.TxtCost.Text = "40"
                f.TxtCode.Text = "M8BS"
                ' The save must succeed before parameters can be added, and the button turning to
                ' "Edit" shows the form now holds the saved test as its current one.
                f.BtnSave.PerformClick()
                Assert.Contains("M8 Blood Sugar", f.LstIName.Items.Cast(Of String))
                Assert.Equal("Edit", f.BtnSave.Text)

                f.BtnAddItem.PerformClick()
                Dim d As FrmTestItemss = ItemForm()
                d.TxtTName.Text = "M8 Fasting"
                d.CmbResultType.Text = "Numeric"
                d.TxtUnit.Text = "mg/dl"
                d.TxtNValue.Text = "70 - 110"
                d.ChkAllowedRange.Checked = True
                d.TxtAllowedFrom.Text = "10"
                d.TxtAllowedTo.Text = "900"
                d.ChkHighlight.Checked = True
                d.TxtHighFrom.Text = "70"
                d.TxtHighTo.Text = "110"
                ' With both ranges checked, this parameter is stored with rrange "10#900" and
                ' hrange "70#110", as the later table check expects; the unit changes to mmol/l
                ' below.
                d.BtnOK.PerformClick()
                d.TxtTName.Text = "M8 Remark"
                d.CmbResultType.Text = "Text"
                ' The Text parameter becomes the second grid row, the one deleted later, so it
                ' never appears in the final table check.
                d.BtnOK.PerformClick()
                d.TxtTName.Text = "M8 Appearance"
                d.CmbResultType.Text = "List"
                ' Two options are added because a List parameter with fewer is refused, as the
                ' range test below shows.
                For Each o As String In {"Clear", "Turbid"}
                    d.TxtOp.Text = o
                    d.BtnAdd.PerformClick()
                Next
                d.BtnOK.PerformClick()
                ' The next new parameter starts with no options.
                d.TxtTName.Text = "M8 Colour"
                ' The editor stays open across OK clicks, so one editor enters all four parameters
                ' before it is closed.
                d.BtnOK.PerformClick()
                d.BtnClose.PerformClick()
                ' Four rows: Fasting, Remark, Appearance and Colour, in the order they were
                ' entered.
                Assert.Equal(4, f.DgvItems.Rows.Count)

                ' Edit the numeric parameter's unit, then delete the text one.
                f.DgvItems.CurrentCell = f.DgvItems.Rows(0).Cells("tname")
                ' Editing loads the chosen parameter back into a fresh editor, which is why
                ' ItemForm is looked up again and its name field is checked.
                f.BtnEditItem.PerformClick()
                d = ItemForm()
                Assert.Equal("M8 Fasting", d.TxtTName.Text)
                d.TxtUnit.Text = "mmol/l"
                d.BtnOK.PerformClick()
                d.BtnClose.PerformClick()
                f.DgvItems.CurrentCell = f.DgvItems.Rows(1).Cells("tname")
                ' Rows(1) is M8 Remark, so three parameters remain and their grid order is
                ' unchanged.
                f.BtnDelItem.PerformClick()
                Assert.Equal(3, f.DgvItems.Rows.Count)
            Finally
                ' Disposing in Finally closes the form even when an assertion fails, so it does
                ' not linger in Application.OpenForms for later tests.
                f.Dispose()
            End Try
            ' Every recorded message ends in "?", so the only boxes shown were confirmation
            ' prompts and no save or delete was refused.
            Assert.All(boxes.Shown, Sub(s) Assert.EndsWith("?", s))
        End Using

        ' What billing reads for scheme 1 and 2, and the parameters it copies into a bill's results.
        Assert.Equal({"150|120|PATHOLOGY|40|M8BS|M8 Biochemistry"}, Rows("select irate_1,irate_2,idept,icost,icode,icateg from test_mas where iname=?", "M8 Blood Sugar"))
        ' Fasting keeps slno 1 and Appearance slno 3: deleting Remark's slno 2 does not renumber
        ' the rest. Parameters without a unit or ranges store " " and "-".
        Assert.Equal({"M8 Fasting|1|Numeric|mmol/l|10#900|70#110|M8 Biochemistry|PATHOLOGY", "M8 Appearance|3|List| |-|-|M8 Biochemistry|PATHOLOGY"},
                     Rows("select tname,slno,rtype,nunit,rrange,hrange,icateg,idept from test_report where iname=? and tname<>'M8 Colour' order by slno", "M8 Blood Sugar"))
        ' Options are linked through the parameter's tcode, so they are found by way of
        ' test_report rather than by name.
        Assert.Equal({"Clear", "Turbid"}, Rows("select toutput from toutputs where tcode in (select tcode from test_report where tname='M8 Appearance') order by toutput"))
        ' M8 Colour was saved right after the List parameter, yet it holds none of that
        ' parameter's options.
        Assert.Empty(Rows("select toutput from toutputs where tcode in (select tcode from test_report where tname='M8 Colour')"))
    End Sub

    <Theory>
    <InlineData(" ", "PATHOLOGY", "100", "", "Enter a test name")>
    <InlineData("M8 Refused", "", "100", "", "Enter or select a department")>
    <InlineData("M8 Refused", "PATHOLOGY", "abc", "", "Enter a valid rate")>
    <InlineData("M8 Refused", "PATHOLOGY", "100", "x", "Enter a valid amount")>
    <InlineData("M8 Existing", "PATHOLOGY", "100", "", "The same test exist")>
    Public Sub ATestMissingItsNameDepartmentOrRatesOrAlreadyThereIsRefused(ByVal name As String, ByVal dept As String, ByVal rate As String, ByVal cost As String, ByVal message As String)
        ' The existing row is inserted only when it is absent, so every case of this theory and
        ' any rerun share one row at rate 90.
        If Not CLayer.check("select iname from test_mas where iname='M8 Existing'") Then
            CLayer.executeUpdate("insert into test_mas values('M8 Existing','-','PATHOLOGY',90,90,90,90,0,'-','')")
        End If
        Using boxes As New MsgBoxes(), f As New FrmTestBillItems
            f.Show()
            f.TxtIName.Text = name
            f.CmbDept.Text = dept
            f.TxtRate.Text = rate
            f.TxtCost.Text = cost
            f.BtnSave.PerformClick()
            ' Single() requires exactly one message. Split with a count of 2 keeps everything
            ' after the first ": ", dropping the caption part.
            Assert.Equal(message, boxes.Shown.Single().Split({": "}, 2, StringSplitOptions.None)(1))
        End Using
        ' No case writes M8 Refused: each is stopped by its one bad field before anything is
        ' saved.
        Assert.False(CLayer.check("select iname from test_mas where iname='M8 Refused'"))
        ' The duplicate case offered rate 100, so an unchanged 90 shows the existing test was not
        ' overwritten.
        Assert.Equal(90.0, CDbl(CLayer.getValue("select irate from test_mas where iname='M8 Existing'")))
    End Sub

    <Fact>
    Public Sub ATestOrParameterWithBilledResultsStaysAndAnUnbilledTestGoesWithItsParameters()
        For Each t As String In {"M8 Billed", "M8 Unbilled"}
            ' Both tests get one List parameter and one option, so they differ only in the bill
            ' result inserted below.
            CLayer.executeUpdate("insert into test_mas values(?,'-','PATHOLOGY',50,50,50,50,0,'-','')", t)
            CLayer.executeUpdate("insert into test_report(tname,slno,icateg,iname,nvalue,nunit,tnote,ttype,idept,rtype,hrange,rrange) values(?,1,'-',?,' ',' ',' ','Test Item','PATHOLOGY','List','-','-')", t & " Item", t)
            CLayer.executeUpdate("insert into toutputs values((select tcode from test_report where iname=?),'Positive')", t)
        Next
        ' The bill result points at M8 Billed's parameter tcode, and this link is what both
        ' refusals below depend on.
        CLayer.executeUpdate("insert into test_result(tcode,tresult,refno,munit,nvalues,bslno,test_memo) values((select tcode from test_report where iname='M8 Billed'),'-','M8/1',' ',' ',1,'')")

        Using boxes As New MsgBoxes(), f As New FrmTestBillItems
            f.Show()
            f.LstIName.SelectedItem = "M8 Billed"
            f.DgvItems.CurrentCell = f.DgvItems.Rows(0).Cells("tname")
            f.BtnDelItem.PerformClick()
            f.BtnDel.PerformClick()
            ' Both deletes on the billed test are refused in order: the parameter first, then the
            ' whole test.
            Assert.Equal({"Delete: This parameter has results in bills and can not be deleted", "Delete: This test has results in bills and can not be deleted"}, boxes.Shown)

            f.LstIName.SelectedItem = "M8 Unbilled"
            ' The unbilled test has no results, so its delete goes through and it leaves the list.
            f.BtnDel.PerformClick()
            Assert.DoesNotContain("M8 Unbilled", f.LstIName.Items.Cast(Of String))
        End Using
        ' The billed test keeps its one parameter row, while the unbilled test loses both its
        ' test_mas row and its parameters.
        Assert.Equal(1, Rows("select tcode from test_report where iname='M8 Billed'").Count)
        Assert.Empty(Rows("select iname from test_mas where iname='M8 Unbilled'"))
        Assert.Empty(Rows("select tcode from test_report where iname='M8 Unbilled'"))
        ' One "Positive" option remains in the whole table, the billed parameter's, so the
        ' unbilled parameter's option was removed with it.
        Assert.Equal(1, Rows("select toutput from toutputs").Where(Function(o) o = "Positive").Count())
    End Sub

    <Theory>
    <InlineData("List", "", "", "", "", "Atleast two items to be added")>
    <InlineData("Numeric", "50", "10", "", "", "Start value should be less than End value for allowed range")>
    <InlineData("Numeric", "", "", "a", "10", "Enter a valid Start value for normal range to highlight")>
    Public Sub AParameterWithAShortListOrAWrongRangeIsRefused(ByVal rtype As String, ByVal allowedFrom As String, ByVal allowedTo As String, ByVal highFrom As String, ByVal highTo As String, ByVal message As String)
        Using boxes As New MsgBoxes(), f As New FrmTestBillItems
            f.Show()
            ' Adding rtype and highFrom gives each case its own test name, for example "M8 Range
            ' Numeric" and "M8 Range Numerica", so no case is refused as a duplicate test.
            f.TxtIName.Text = "M8 Range " & rtype & highFrom
            f.CmbDept.Text = "PATHOLOGY"
            f.TxtRate.Text = "10"
            f.BtnSave.PerformClick()
            f.BtnAddItem.PerformClick()
            Dim d As FrmTestItemss = ItemForm()
            d.TxtTName.Text = "M8 Refused Item"
            d.CmbResultType.Text = rtype
            ' One option is added in every case: a List case then has one option, one short of the
            ' two it needs.
            d.TxtOp.Text = "Only"
            d.BtnAdd.PerformClick()
            ' A range box is ticked only when that case gives a start value, so each Numeric case
            ' tests just one range.
            d.ChkAllowedRange.Checked = allowedFrom <> ""
            d.TxtAllowedFrom.Text = allowedFrom
            d.TxtAllowedTo.Text = allowedTo
            d.ChkHighlight.Checked = highFrom <> ""
            d.TxtHighFrom.Text = highFrom
            d.TxtHighTo.Text = highTo
            d.BtnOK.PerformClick()
            d.BtnClose.PerformClick()
            ' Contains is used because other messages may be recorded besides the refusal.
            Assert.Contains("Save: " & message, boxes.Shown)
            ' The refused parameter never reaches the test's grid.
            Assert.Equal(0, f.DgvItems.Rows.Count)
        End Using
    End Sub
#End Region

#Region "Outside labs"
    <Fact>
    Public Sub AnOutsideLabIsAddedEditedAndDeleted()
        Using boxes As New MsgBoxes(), f As New FrmLabs
            f.Show()
            f.Button1.PerformClick()
            f.TxtLabName.Text = "M8LAB"
            f.TxtLabDesc.Text = "M8 Reference Lab"
            f.TxtContTele.Text = "9000000001"
            f.BtnSave.PerformClick()
            Assert.Contains("M8LAB", f.LstIName.Items.Cast(Of String))
            ' The row has four columns, and the third holds "-" because the form has no field for
            ' it.
            Assert.Equal({"M8LAB|M8 Reference Lab|-|9000000001"}, Rows("select * from col_labs where lab_code='M8LAB'"))

            ' Selecting the saved code loads that lab, so the next save changes its description
            ' rather than adding a row.
            f.LstIName.SelectedItem = "M8LAB"
            f.TxtLabDesc.Text = "M8 Reference Laboratory"
            f.BtnSave.PerformClick()
            Assert.Equal({"M8LAB|M8 Reference Laboratory|-|9000000001"}, Rows("select * from col_labs where lab_code='M8LAB'"))

            f.LstIName.SelectedItem = "M8LAB"
            ' Deleting removes the lab from both the list and the table.
            f.BtnDel.PerformClick()
            Assert.DoesNotContain("M8LAB", f.LstIName.Items.Cast(Of String))
            Assert.Empty(Rows("select * from col_labs where lab_code='M8LAB'"))
        End Using
    End Sub

    <Theory>
    <InlineData("", "M8 Lab", "Save: Enter a test lab name")>
    <InlineData("M8LAB2", " ", "Save: Enter Description ")>
    Public Sub AnOutsideLabWithoutCodeOrDescriptionIsRefused(ByVal code As String, ByVal desc As String, ByVal message As String)
        Using boxes As New MsgBoxes(), f As New FrmLabs
            f.Show()
            f.TxtLabName.Text = code
            f.TxtLabDesc.Text = desc
            f.BtnSave.PerformClick()
            Assert.Equal({message}, boxes.Shown)
        End Using
        ' Neither refused lab left a row, whether looked up by description or by code.
        Assert.Empty(Rows("select * from col_labs where lab_name='M8 Lab' or lab_code='M8LAB2'"))
    End Sub

    ''' <summary>
    ''' FrmLabs catches OleDbException for a duplicate code, which the Jet stand-in does not raise:
    ''' the database refuses the row and its error leaves the Save button's handler.
    ''' </summary>
    <Fact>
    Public Sub ADuplicateLabCodeIsRefusedByTheDatabaseAndItsErrorLeavesTheForm()
        ' Inserting directly gives the form's save a code that is already taken.
        CLayer.executeUpdate("insert into col_labs values('M8DUP','M8 First','-','-')")
        Using boxes As New MsgBoxes(), f As New FrmLabs
            f.Show()
            f.TxtLabName.Text = "M8DUP"
            f.TxtLabDesc.Text = "M8 Second"
            ' The database error passes through the button's click handler uncaught, so
            ' PerformClick itself throws.
            Dim ex As Jet.JetException = Assert.Throws(Of Jet.JetException)(Sub() f.BtnSave.PerformClick())
            Assert.Equal(-2147467259, ex.ErrorCode)
        End Using
        ' The first row for the code is left exactly as it was inserted.
        Assert.Equal({"M8DUP|M8 First|-|-"}, Rows("select * from col_labs where lab_code='M8DUP'"))
    End Sub

    ''' <summary>
    ''' The main windows open the labs and users windows with ShowDialog: closing them gives the main
    ''' window back.
    ''' </summary>
    <Theory>
    <InlineData(GetType(FrmLabs))>
    <InlineData(GetType(FrmUserSettings))>
    Public Sub ClosingAModalMasterLeavesTheMainWindowUsable(ByVal window As Type)
        ' Activator builds whichever form the case names. A plain Form plays the main window, so
        ' the test needs none of the program's main windows.
        Using main As New Form, f As Form = Activator.CreateInstance(window)
            main.Show()
            ' The two forms close through differently named buttons.
            Dim close As Button = If(TypeOf f Is FrmLabs, DirectCast(f, FrmLabs).BtnClose, DirectCast(f, FrmUserSettings).Button1)
            ' Clicking close from the Shown handler ends ShowDialog as soon as the dialog appears;
            ' without it the call would block the test.
            AddHandler f.Shown, Sub() close.PerformClick()
            f.ShowDialog()
            ' A modal dialog disables the other windows while it is open, so Enabled being True
            ' shows they were given back when it closed.
            Assert.True(main.Enabled)
        End Using
    End Sub
#End Region

#Region "Users"
    <Fact>
    Public Sub UsersOfEachModeAreAddedAPasswordChangedAndAUserDeleted()
        Using boxes As New MsgBoxes(), f As New FrmUserSettings
            ' UserMode is shared state; Admin mode is needed to create an Admin user, as the test
            ' for a non-admin user shows.
            CLayer.UserMode = "Admin"
            f.Show()
            For Each m As String In {"Admin", "User", "Lab"}
                f.TxtUName.Text = "m8" & m
                f.CmbUMode.SelectedItem = m
                f.TxtNew.Text = "pw" & m
                f.TxtConfirm.Text = "pw" & m
                ' Button2 saves a new user here; once a user is selected from the list it acts as
                ' the edit button.
                f.Button2.PerformClick()
            Next
            ' user_mas holds name, password and mode; "order by uname" places m8Lab before m8User.
            Assert.Equal({"m8Admin|pwAdmin|Admin", "m8Lab|pwLab|Lab", "m8User|pwUser|User"}, Rows("select * from user_mas where uname like 'm8%' order by uname"))
            Assert.Contains("m8Lab", f.LstName.Items.Cast(Of String))

            ' A wrong old password is refused, the right one changes it.
            f.LstName.SelectedItem = "m8Lab"
            ' Selecting an existing user switches Button2 to Edit, so the next clicks change that
            ' user's password.
            Assert.Equal("Edit", f.Button2.Text)
            f.TxtOld.Text = "wrong"
            f.TxtNew.Text = "new1"
            f.TxtConfirm.Text = "new1"
            ' The old password "wrong" does not match "pwLab", so this change is refused and the
            ' next attempt must give the right one.
            f.Button2.PerformClick()
            f.TxtOld.Text = "pwLab"
            f.TxtNew.Text = "new1"
            f.TxtConfirm.Text = "new1"
            f.Button2.PerformClick()
            Assert.Equal("new1", CLayer.getValue("select upass from user_mas where uname='m8Lab'"))

            f.LstName.SelectedItem = "m8User"
            ' Button3 deletes the selected user with no old password needed; the refusal checked
            ' next comes from the earlier wrong password.
            f.Button3.PerformClick()
            Assert.Contains("Save: Invalid old password", boxes.Shown)
            Assert.DoesNotContain("m8User", f.LstName.Items.Cast(Of String))
        End Using
        ' Only the deleted user is gone; the other two remain, m8Lab with its changed password.
        Assert.Equal({"m8Admin", "m8Lab"}, Rows("select uname from user_mas where uname like 'm8%' order by uname"))
    End Sub

    <Theory>
    <InlineData(" ", "p", "p", "Save: Please enter user name.")>
    <InlineData("m8New", " ", " ", "Save: Please enter the new password")>
    <InlineData("m8New", "p1", "p2", "Save: Please confirm the password")>
    <InlineData("ADMIN", "p", "p", "Save: Already existing user name")>
    Public Sub AUserWithoutNameOrPasswordOrWithANameThereIsRefused(ByVal name As String, ByVal pass As String, ByVal confirm As String, ByVal message As String)
        Using boxes As New MsgBoxes(), f As New FrmUserSettings
            f.Show()
            f.TxtUName.Text = name
            f.CmbUMode.SelectedItem = "User"
            f.TxtNew.Text = pass
            f.TxtConfirm.Text = confirm
            f.Button2.PerformClick()
            Assert.Contains(message, boxes.Shown)
        End Using
        Assert.Empty(Rows("select * from user_mas where uname='m8New'"))
        ' The built-in Admin user keeps its name, password and mode through every case.
        Assert.Equal({"Admin|admin|Admin"}, Rows("select * from user_mas where uname='Admin'"))
    End Sub

    <Fact>
    Public Sub AUserWhoIsNoAdminMakesNoAdminAndDeletesNone()
        ' The mode is saved and restored in Finally because UserMode is shared with every later
        ' test.
        Dim mode As String = CLayer.UserMode
        CLayer.UserMode = "User"
        Try
            Using boxes As New MsgBoxes(), f As New FrmUserSettings
                f.Show()
                ' In User mode the list leaves out the Admin user.
                Assert.DoesNotContain("Admin", f.LstName.Items.Cast(Of String))
                f.TxtUName.Text = "m8Boss"
                f.CmbUMode.SelectedItem = "Admin"
                f.TxtNew.Text = "pw"
                f.TxtConfirm.Text = "pw"
                f.Button2.PerformClick()
                f.TxtUName.Text = "Admin"
                ' Deleting is refused in User mode, even for a name typed in rather than picked
                ' from the list.
                f.Button3.PerformClick()
                Dim refused As String = "User: Invald User." & vbCrLf & "This option is not avaolable"
                ' Both attempts give the same refusal, and the spellings must match the form's
                ' text exactly.
                Assert.Equal({refused, refused}, boxes.Shown)
            End Using
        Finally
            CLayer.UserMode = mode
        End Try
        Assert.Empty(Rows("select * from user_mas where uname='m8Boss'"))
        Assert.Equal({"Admin|admin|Admin"}, Rows("select * from user_mas where uname='Admin'"))
    End Sub
#End Region

#Region "Result settings"
    Private Shared Sub WithResultSettingsKept(ByVal work As Action)
        ' Every result_settings row is captured first, so the Finally below can write them back
        ' even when the work throws.
        Dim kept As DataTable = CLayer.getDataTable("select * from result_settings")
        Try
            work()
        Finally
            For Each r As DataRow In kept.Rows
                ' Rows are restored by item_name and only these three columns are written; the
                ' restore adds no rows and deletes none.
                CLayer.executeUpdate("update result_settings set item_text=?,item_x=?,item_y=? where item_name=?", r("item_text"), r("item_x"), r("item_y"), r("item_name"))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub ResultSettingsAreSavedAndShownAgain()
        WithResultSettingsKept(
            Sub()
                Using boxes As New MsgBoxes()
                    Using f As New FrmResultSett
                        f.Show()
                        f.TxtMF1.Text = "M8 Technician"
                        ' The emptied field is expected back as a single space when the form is
                        ' opened again.
                        f.TxtMF2.Text = ""
                        f.TxtRF3.Text = "M8 MD"
                        ' The text contains "#", and it must still come back whole.
                        f.TxtBF.Text = "M8 End # Page"
                        f.TxtBFLeft.Text = "4000"
                        f.TxtHHeight.Text = "2000"
                        f.Button1.PerformClick()
                        Assert.Equal({"Save: Changes have been saved"}, boxes.Shown)
                    End Using
                    Using f As New FrmResultSett
                        f.Show()
                        ' A second form instance reads the settings from the table again, so this
                        ' checks what was stored, not what the first form still held.
                        Assert.Equal({"M8 Technician", " ", "M8 MD", "M8 End # Page", "4000", "2000"}, {f.TxtMF1.Text, f.TxtMF2.Text, f.TxtRF3.Text, f.TxtBF.Text, f.TxtBFLeft.Text, f.TxtHHeight.Text})
                    End Using
                End Using
            End Sub)
    End Sub

    <Theory>
    <InlineData("TxtMFTop", "-> Invalid Top Position for Middle Footer", False)>
    <InlineData("TxtRFLeft", "-> Invalid Left Position for Right Footer", True)>
    <InlineData("TxtFHeight", "Invalid Footer Height", True)>
    Public Sub AResultSettingThatIsNoNumberIsRefusedWithTheFootersBeforeItSaved(ByVal field As String, ByVal message As String, ByVal middleSaved As Boolean)
        WithResultSettingsKept(
            Sub()
                ' The middle footer's stored text is read before the form changes it, so the
                ' expected value can be built from it.
                Dim middle As Object = CLayer.getValue("select item_text from result_settings where item_name='middle_footer'")
                Using boxes As New MsgBoxes(), f As New FrmResultSett
                    f.Show()
                    f.TxtMF1.Text = "M8 Saved"
                    ' Controls.Find searches nested containers too, so the field is found even
                    ' inside a panel. "12a" is not a number.
                    f.Controls.Find(field, True).Single().Text = "12a"
                    f.Button1.PerformClick()
                    ' Messages starting with "->" are expected to end with a line break; the
                    ' footer height message is not.
                    Assert.Equal({"Error: " & message & If(message.StartsWith("->"), vbCrLf, "")}, boxes.Shown)
                End Using
                ' When the middle footer was saved before the bad field was found, its stored text
                ' is "M8 Saved" plus the old value from its first "#" on, so "A#1#2" would become
                ' "M8 Saved#1#2". A bad middle footer top saves nothing.
                Assert.Equal(If(middleSaved, "M8 Saved" & Mid(middle, InStr(middle, "#")), middle), CLayer.getValue("select item_text from result_settings where item_name='middle_footer'"))
            End Sub)
    End Sub
#End Region

#Region "Accounts"
    <Fact>
    Public Sub AnAccountHeadIsAddedOfferedForEntriesAndDeleted()
        Using boxes As New MsgBoxes()
            Using f As New FrmAccHeads
                ' Admin mode is needed to add and delete heads.
                CLayer.UserMode = "Admin"
                f.Show()
                f.TxtHead.Text = "M8 Rent"
                f.CmbType.SelectedItem = "Payment"
                f.CmbGroup.Text = "M8 Expenses"
                f.BtnSave.PerformClick()
                f.TxtHead.Text = "M8 Bank"
                f.CmbType.SelectedItem = "Receipt"
                ' A Receipt head in group "Bank" becomes a payment mode on the entry form, as the
                ' check below shows.
                f.CmbGroup.Text = "Bank"
                f.BtnSave.PerformClick()
                Assert.Contains("M8 Rent", f.LstHead.Items.Cast(Of String))
                Assert.Equal({"M8 Expenses|Payment"}, Rows("select agroup,atype from acc_master where ahead='M8 Rent'"))
            End Using
            Using e As New FrmAccEntry
                e.Show()
                Assert.Contains("M8 Rent", e.CmbHead.Items.Cast(Of String))
                ' The entry form leaves the built-in lab fees head out of its heads.
                Assert.DoesNotContain(AccData.LabFeesHead, e.CmbHead.Items.Cast(Of String))
                Assert.Contains("M8 Bank", e.CmbPMode.Items.Cast(Of String))
                e.CmbHead.SelectedItem = "M8 Rent"
                ' Picking a Payment head selects the payment option on the entry form.
                Assert.True(e.RbPayment.Checked)
            End Using
            Using f As New FrmAccHeads
                f.Show()
                f.LstHead.SelectedItem = "M8 Rent"
                ' Selecting a saved head loads its type back into the form.
                Assert.Equal("Payment", f.CmbType.Text)
                f.BtnDel.PerformClick()
                Assert.DoesNotContain("M8 Rent", f.LstHead.Items.Cast(Of String))
            End Using
            Assert.All(boxes.Shown, Sub(s) Assert.EndsWith("?", s))
        End Using
        Assert.Empty(Rows("select * from acc_master where ahead='M8 Rent'"))
        ' Only M8 Rent was deleted through the form, so M8 Bank is removed here to keep later
        ' tests apart.
        CLayer.executeUpdate("delete from acc_master where ahead='M8 Bank'")
    End Sub

    <Theory>
    <InlineData("", "Receipt", "G", "Admin", "Save: Enter the account head")>
    <InlineData("M8 Head", "", "G", "Admin", "Save: Select an account type")>
    <InlineData("M8 Head", "Receipt", "", "Admin", "Save: Select an account group")>
    <InlineData("LabFees", "Receipt", "G", "Admin", "Save: Already existing head.")>
    <InlineData("LabFees", "", "", "Admin", "Save: Can not Delete This Head")>
    <InlineData("Bank", "", "", "User", "User: Invald User." & vbCrLf & "This option is not avaolable")>
    Public Sub AnAccountHeadIsRefusedWithoutItsPartsOrWhenThereAndBuiltInHeadsStay(ByVal head As String, ByVal type As String, ByVal group As String, ByVal mode As String, ByVal message As String)
        Using boxes As New MsgBoxes(), f As New FrmAccHeads
            CLayer.UserMode = mode
            Try
                f.Show()
                ' An empty type and group mark a delete case: the head is picked from the list
                ' instead of typed.
                If type = "" And group = "" Then
                    f.LstHead.SelectedItem = head
                    f.BtnDel.PerformClick()
                Else
                    f.TxtHead.Text = head
                    ' An empty type clears the selection to Nothing, so no type is chosen.
                    f.CmbType.SelectedItem = If(type = "", Nothing, type)
                    f.CmbGroup.Text = group
                    f.BtnSave.PerformClick()
                End If
                ' Last is used because a confirmation prompt may come before the refusal.
                Assert.Equal(message, boxes.Shown.Last())
            Finally
                ' Admin is restored in Finally so the User case does not carry into later tests.
                CLayer.UserMode = "Admin"
            End Try
        End Using
        Assert.Empty(Rows("select * from acc_master where ahead='M8 Head'"))
        ' The built-in LabFees head keeps its group and type, and Bank still has its one row.
        Assert.Equal({"Lab Fee|Receipt"}, Rows("select agroup,atype from acc_master where ahead='LabFees'"))
        Assert.Single(Rows("select * from acc_master where ahead='Bank'"))
    End Sub

    <Fact>
    Public Sub EntriesAreSummedByHeadAndGroupAndOneIsDeleted()
        ' Entries on this date are not shared with other tests, so each sum below counts only
        ' these three.
        Dim day As New Date(2040, 3, 3)
        CLayer.executeUpdate("insert into acc_master values('M8 Wages','M8 Staff','Payment')")
        CLayer.executeUpdate("insert into acc_master values('M8 Grant','M8 Income','Receipt')")
        Using boxes As New MsgBoxes()
            Using f As New FrmAccEntry
                f.Show()
                ' Two Wages payments and one Grant receipt are made, each with its own amount,
                ' description and payment mode.
                For Each entry As Object() In {New Object() {"M8 Wages", "500", "CASH"}, New Object() {"M8 Grant", "200", "Bank"}, New Object() {"M8 Wages", "100", "Bank"}}
                    f.Dtp1.Value = day
                    f.CmbHead.SelectedItem = entry(0)
                    f.TxtAmt.Text = entry(1)
                    f.TxtDesc.Text = "M8 " & entry(1)
                    f.CmbPMode.SelectedItem = entry(2)
                    f.BtnSave.PerformClick()
                Next
            End Using
            ' A Payment head fills expamt and a Receipt head fills incamt, with 0 in the other
            ' column; dates are compared as formatted text.
            Assert.Equal({"2040-03-03 00:00:00|M8 Wages|0|500|M8 500|CASH", "2040-03-03 00:00:00|M8 Grant|200|0|M8 200|Bank", "2040-03-03 00:00:00|M8 Wages|0|100|M8 100|Bank"},
                         CLayer.getDataTable("select edate,ahead,incamt,expamt,edesc,ehead from acc_entry where edate=? order by eno", day).Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0)).ToString("yyyy-MM-dd HH:mm:ss") & "|" & String.Join("|", r.ItemArray.Skip(1))))

            ' setUpFrom must run before Show. Both pickers are set to the same day, so the view
            ' covers just that date.
            Dim view = Function(t As AccViewType) As FrmAccEView
                           Dim v As New FrmAccEView
                           v.setUpFrom(t)
                           v.Show()
                           v.Dtp1.Value = day
                           v.Dtp2.Value = day
                           v.BtnView.PerformClick()
                           Return v
                       End Function
            ' Val turns the amount cells into numbers, so 600.00 and 600 both read as 600.
            Dim shown = Function(v As FrmAccEView) DirectCast(v.Dgv1.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r(0) & "|" & Val(r("receipt").ToString) & "|" & Val(r("payment").ToString)).ToList()

            Using v As FrmAccEView = view(AccViewType.PRSummary)
                ' The summary view hides the delete button.
                Assert.False(v.BtnDel.Visible)
                ' Wages is summed per head: 500 + 100 = 600.
                Assert.Equal({"M8 Grant|200|0", "M8 Wages|0|600"}, shown(v))
                ' Balance is receipts minus payments: 200 − 600 = −400, shown with two decimals.
                Assert.Equal("Receipts: 200.00    Payments: 600.00    Balance: -400.00", v.LabTotal.Text)
            End Using
            Using v As FrmAccEView = view(AccViewType.GroupSummary)
                ' The same amounts are totalled under the groups the heads were given.
                Assert.Equal({"M8 Income|200|0", "M8 Staff|0|600"}, shown(v))
            End Using
            Using v As FrmAccEView = view(AccViewType.DeleteEntry)
                Assert.Equal(3, v.Dgv1.Rows.Count)
                ' Rows(2) is the third entry, the Wages payment of 100.
                v.Dgv1.CurrentCell = v.Dgv1.Rows(2).Cells("ahead")
                v.BtnDel.PerformClick()
                Assert.Equal(2, v.Dgv1.Rows.Count)
                ' After the delete, payments fall to 500 and the balance to 200 − 500 = −300.
                Assert.Equal("Receipts: 200.00    Payments: 500.00    Balance: -300.00", v.LabTotal.Text)
            End Using
            Assert.All(boxes.Shown, Sub(s) Assert.EndsWith("?", s))
        End Using
        ' Each entry has one amount and a zero, so their sum is that amount: the 500 and 200
        ' entries remain.
        Assert.Equal({"500", "200"}, Rows("select incamt+expamt from acc_entry where edate=? order by eno", day))
    End Sub

    <Theory>
    <InlineData("", "100", "Save: Select an account head")>
    <InlineData("LabPurchase", "x", "Save: Enter a valid amount")>
    <InlineData("LabPurchase", "0", "Save: Enter a valid amount")>
    Public Sub AnEntryWithoutHeadOrAmountIsRefused(ByVal head As String, ByVal amount As String, ByVal message As String)
        Dim day As New Date(2040, 4, 4)
        Using boxes As New MsgBoxes(), f As New FrmAccEntry
            f.Show()
            f.Dtp1.Value = day
            ' With an empty head no item is selected, so the form is left with no head.
            If head <> "" Then f.CmbHead.SelectedItem = head
            f.TxtAmt.Text = amount
            f.BtnSave.PerformClick()
            Assert.Equal({message}, boxes.Shown)
        End Using
        ' No refused entry reached the table for this day.
        Assert.Empty(Rows("select * from acc_entry where edate=?", day))
    End Sub

    <Fact>
    Public Sub ABillPaymentIsNotDeletedFromTheAccountsView()
        Dim day As New Date(2040, 5, 5)
        ' The bill records its payment as an account entry on this day.
        TestData.Bill("M8/9", day.AddHours(9), 0, 300, 0, "CBC", 300)
        Using boxes As New MsgBoxes(), v As New FrmAccEView
            v.setUpFrom(AccViewType.DeleteEntry)
            v.Show()
            v.Dtp1.Value = day
            v.Dtp2.Value = day
            v.BtnView.PerformClick()
            ' The bill's payment is the first row in the delete view for that day.
            v.Dgv1.CurrentCell = v.Dgv1.Rows(0).Cells("ahead")
            v.BtnDel.PerformClick()
            Assert.Equal({"Delete: Bill payments can not be deleted here"}, boxes.Shown)
        End Using
        ' The payment entry, whose description is the bill number, is still in the table.
        Assert.Single(Rows("select * from acc_entry where edesc='M8/9'"))
    End Sub
#End Region
End Class
