' Provides static data-access helpers over one shared ADO.NET connection, plus a routine that
' writes a money amount in words. Every query or statement goes through command. It takes the
' lazily opened connection from connection, attaches the current transaction and adds the values
' as positional parameters. The get* readers fill a DataSet through the provider's adapter and
' narrow it to a table, a row or one value. beginTrans, exeUpdate and commitTrans share the trans
' field, so they work as a sequence. AmountInWords splits an amount into rupees and paise and
' spells each part with getWords and getDigit.
Imports System.Configuration
Imports System.Data.Common

Namespace Global.ODBCCLayer
Public Class CLayer
    Public Shared mainForm As FrmMain
    Public Shared userName As String
    Public Shared userMode As String
    Public Shared CompName As String
    ''' <summary>
    ''' The single connection every helper uses; connection() creates it on first call and reopens
    ''' it whenever it is not open.
    ''' </summary>
    Private Shared c As DbConnection
    ''' <summary>
    ''' Holds the command most recently built by command(); each call replaces it.
    ''' </summary>
    Private Shared ccmd As DbCommand
    ''' <summary>
    ''' Current transaction, or Nothing; command() attaches it to every command, reads included.
    ''' </summary>
    Private Shared trans As DbTransaction
    ''' <summary>
    ''' The labdb connection of App.config, whose provider is registered under
    ''' system.data/DbProviderFactories. The database file is labdb2017.mdb in the startup folder.
    ''' </summary>
    Public Shared str As String = ConfigurationManager.ConnectionStrings("labdb").ConnectionString
    ''' <summary>
    ''' Resolved once, on first use of the class, from the provider name of the same labdb entry; if
    ''' that entry is absent, that first use fails.
    ''' </summary>
    Private Shared factory As DbProviderFactory = DbProviderFactories.GetFactory(ConfigurationManager.ConnectionStrings("labdb").ProviderName)

#Region "Data access"
    Private Shared Function connection() As DbConnection
        If c Is Nothing Then
            c = factory.CreateConnection()
            c.ConnectionString = str
        End If
        If c.State <> ConnectionState.Open Then c.Open()
        Return c
    End Function

    ''' <summary>
    ''' Values become unnamed parameters in array order, so they must match the ? placeholders one
    ''' to one; an empty array gives a command with no parameters.
    ''' </summary>
    Private Shared Function command(ByVal sql As String, ByVal values() As Object) As DbCommand
        ccmd = connection().CreateCommand()
        ccmd.CommandText = sql
        ccmd.Transaction = trans
        For Each v As Object In values
            Dim p As DbParameter = ccmd.CreateParameter()
            p.Value = v
            ccmd.Parameters.Add(p)
        Next
        Return ccmd
    End Function

    ''' <summary>
    ''' The first column of the first row, or Nothing when there is no row or the value is NULL
    ''' (the dashboards pass a sum over no rows straight to Val). Values for ? placeholders follow
    ''' the SQL, in order.
    ''' </summary>
    Public Shared Function getValue(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Dim t As DataTable = getDataTable(sql, values)
        If t.Rows.Count = 0 OrElse t.Rows(0)(0) Is DBNull.Value Then Return Nothing
        Return t.Rows(0)(0)
    End Function

    Public Shared Function getDataTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Return getDataSet(sql, values).Tables(0)
    End Function

    ''' <summary>
    ''' The first row, or Nothing when there is none.
    ''' </summary>
    Public Shared Function getDataRow(ByVal sql As String, ByVal ParamArray values() As Object) As DataRow
        Dim t As DataTable = getDataTable(sql, values)
        If t.Rows.Count = 0 Then Return Nothing
        Return t.Rows(0)
    End Function

    Public Shared Function getDataSet(ByVal sql As String, ByVal ParamArray values() As Object) As DataSet
        Dim ds As New DataSet
        Dim da As DbDataAdapter = factory.CreateDataAdapter()
        ' The connection is already open, so Fill leaves it open afterwards, keeping the shared
        ' connection usable for the next call.
        da.SelectCommand = command(sql, values)
        da.Fill(ds)
        Return ds
    End Function

    ''' <summary>
    ''' Runs the statement and returns the number of rows it changed. Errors reach the caller.
    ''' </summary>
    Public Shared Function executeUpdate(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        ' Unlike exeUpdate, a failure here leaves any open transaction untouched.
        Return command(sql, values).ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' Runs the statement in the transaction that beginTrans opened. A failed statement rolls the
    ''' transaction back before the error reaches the caller.
    ''' </summary>
    Public Shared Function exeUpdate(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Try
            Return command(sql, values).ExecuteNonQuery()
        Catch
            If trans IsNot Nothing Then
                trans.Rollback()
                ' Clearing trans means later statements run outside any transaction and
                ' commitTrans does nothing until beginTrans is called again.
                trans = Nothing
            End If
            Throw
        End Try
    End Function

    ''' <summary>
    ''' True when the query returns any row.
    ''' </summary>
    Public Shared Function check(ByVal sql As String, ByVal ParamArray values() As Object) As Boolean
        Return getDataTable(sql, values).Rows.Count > 0
    End Function

    ''' <summary>
    ''' Clears the list and adds the first column of each row.
    ''' </summary>
    Public Shared Sub fillList(ByVal list As Object, ByVal sql As String, ByVal ParamArray values() As Object)
        ' list is late bound: any object whose Items offers Clear and Add works, and a missing
        ' member fails only at run time.
        list.Items.Clear()
        For Each r As DataRow In getDataTable(sql, values).Rows
            ' A NULL first column is added as an empty string, since DBNull.ToString returns one.
            list.Items.Add(r(0).ToString())
        Next
    End Sub

    Public Shared Sub beginTrans()
        ' Every later command(), reads included, joins this transaction until commitTrans or a
        ' failing exeUpdate clears it.
        trans = connection().BeginTransaction()
    End Sub

    Public Shared Sub commitTrans()
        If trans IsNot Nothing Then trans.Commit()
        trans = Nothing
    End Sub
#End Region



#Region "Amount in Words"
    Public Shared Function AmountInWords(ByVal amt As Double) As String
        ' The integral part must fit in Integer or Integer.Parse throws; rounding first keeps
        ' paise to two decimals.
        amt = Math.Round(amt, 2)
        Dim intamt As String = Integer.Parse(Math.Truncate(amt))
        ' Example: 1250.5 gives intamt "1250" and flamt "50", spelled as One Thousand Two Hundred
        ' and Fifty Rupees, Fifty Paise.
        Dim flamt As String = (Math.Round(amt - Integer.Parse(Math.Truncate(amt)), 2) * 100)

        intamt = Trim(getWords(intamt))
        flamt = Trim(getWords(flamt))
        ' A part that spells as nothing, such as zero, is left out, so 0 yields just " Only.".
        If intamt <> "" Then
            intamt = intamt & " Rupees "
        End If
        If flamt <> "" Then
            flamt = flamt & " Paise "
        End If
        Return intamt & flamt & " Only."
    End Function

    ''' <summary>
    ''' Consumes the digit string from the left in Indian grouping (thousands, lakhs, crores). Each
    ''' pass spells the leading group for the current length, then keeps the remaining digits with
    ''' leading zeros removed, so the next pass picks the matching case.
    ''' </summary>
    Private Shared Function getWords(ByVal amt As String) As String
        Dim res As String = ""
        Dim sn As String = amt
        Dim L As Integer
        ' L is measured before each pass, so after sn becomes empty one more pass runs with L = 0,
        ' reaches Case Else and ends the loop.
        Do
            L = Len(sn)
            Select Case L
                Case 1
                    res = res & " " & getDigit(CInt(sn))
                    sn = ""
                    Exit Select
                Case 2
                    If CInt(sn) > 19 Then
                        res = res & " " & getDigit(CInt(Left(sn, 1)) * 10)
                        ' A final zero leaves sn = "0", which Case 1 spells as nothing.
                        sn = CInt(Right(sn, 1)).ToString()
                    Else
                        res = res & " " & getDigit(CInt(sn))
                        sn = ""
                    End If
                    Exit Select
                Case 3
                    ' "and" follows Hundred only when the last two digits are not both zero: 205
                    ' gives Two Hundred and Five, 200 gives Two Hundred.
                    If CInt(sn) Mod 100 <> 0 Then
                        res = res & getDigit(Left(sn, 1)) & " Hundred and "
                    Else
                        res = res & getDigit(Left(sn, 1)) & " Hundred "
                    End If

                    sn = CInt(Right(sn, 2)).ToString()
                    Exit Select
                Case 4
                    res = res & getDigit(Left(sn, 1)) & " Thousand "
                    sn = CInt(Right(sn, 3)).ToString()
                    ' "and" is added only for a remainder of 1 to 99, so 1005 reads One Thousand
                    ' and Five, while 1250 continues with the Case 3 wording.
                    If CInt(Val(sn)) < 100 And Val(sn) <> 0 Then
                        res = res & " and "
                    End If
                    Exit Select
                Case 5
                    ' First two digits above 19 are spelled as tens plus units, so 45000 gives
                    ' Forty Five Thousand; for 40000, RTrim drops the space left by the empty unit
                    ' word. Values 10 to 19 come whole from getDigit.
                    If CInt(Left(sn, 2)) > 19 Then
                        res = res & getDigit(CInt(Left(sn, 1)) * 10)
                        res = res & RTrim(" " & getDigit(CInt(Mid(sn, 2, 1)))) & " Thousand "
                    Else
                        res = res & getDigit(Left(sn, 2)) & " Thousand "
                    End If
                    sn = CInt(Right(sn, 3)).ToString()
                    If CInt(Val(sn)) < 100 And Val(sn) <> 0 Then
                        res = res & " and "
                    End If
                    Exit Select
                Case 6
                    ' Lakh and crore groups add no "and", unlike thousands.
                    res = res & getDigit(Left(sn, 1)) & " Lakhs "
                    sn = CInt(Right(sn, 5)).ToString()
                    Exit Select
                Case 7
                    If CInt(Left(sn, 2)) > 19 Then
                        res = res & getDigit(CInt(Left(sn, 1)) * 10)
                        res = res & RTrim(" " & getDigit(CInt(Mid(sn, 2, 1)))) & " Lakhs "
                    Else
                        res = res & getDigit(Left(sn, 2)) & " Lakhs "
                    End If
                    sn = CInt(Right(sn, 5)).ToString()
                    Exit Select
                Case 8
                    res = res & getDigit(Left(sn, 1)) & " Crore "
                    sn = CInt(Right(sn, 7)).ToString()
                    Exit Select
                Case 9
                    If CInt(Left(sn, 2)) > 19 Then
                        res = res & getDigit(CInt(Left(sn, 1)) * 10)
                        res = res & RTrim(" " & getDigit(CInt(Mid(sn, 2, 1)))) & " Crore "
                    Else
                        res = res & getDigit(Left(sn, 2)) & " Crore "
                    End If
                    sn = CInt(Right(sn, 7)).ToString()
                    Exit Select
                Case 10
                    ' Ten digits arise only up to Integer.MaxValue. If the next two digits are
                    ' zero, the group reads Hundred Crore. Otherwise Case 9 supplies Crore, so
                    ' 1250000000 gives One Hundred, then Twenty Five Crore.
                    res = res & getDigit(Left(sn, 1)) & If(CInt(Mid(sn, 2, 2)) = 0, " Hundred Crore ", " Hundred ")
                    sn = CInt(Right(sn, 9)).ToString()
                    Exit Select
                ' Catches the empty sn that ends the loop; a longer string would be dropped
                ' without words.
                Case Else
                    sn = ""
                    Exit Select
            End Select
        Loop While L > 0
        Return res
    End Function

    ''' <summary>
    ''' Words exist only for 1 to 20 and the tens up to 90. Every other value, zero and negatives
    ''' included, gives an empty string, which is how zero digits vanish from the spelled amount.
    ''' </summary>
    Private Shared Function getDigit(ByVal n As Integer) As String
        Select n
            Case 1
                Return "One"
            Case 2
                Return "Two"
            Case 3
                Return "Three"
            Case 4
                Return "Four"
            Case 5
                Return "Five"
            Case 6
                Return "Six"
            Case 7
                Return "Seven"
            Case 8
                Return "Eight"
            Case 9
                Return "Nine"
            Case 10
                Return "Ten"
            Case 11
                Return "Eleven"
            Case 12
                Return "Twelve"
            Case 13
                Return "Thirteen"
            Case 14
                Return "Fourteen"
            Case 15
                Return "Fifteen"
            Case 16
                Return "Sixteen"
            Case 17
                Return "Seventeen"
            Case 18
                Return "Eighteen"
            Case 19
                Return "Nineteen"
            Case 20
                Return "Twenty"
            Case 30
                Return "Thirty"
            Case 40
                Return "Forty"
            Case 50
                Return "Fifty"
            Case 60
                Return "Sixty"
            Case 70
                Return "Seventy"
            Case 80
                Return "Eighty"
            Case 90
                Return "Ninety"
            Case Else
                Return ""
        End Select
    End Function

#End Region
End Class
End Namespace
