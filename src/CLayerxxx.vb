Imports System.Data.OleDb

Public Class CLayerxxx
    ''' <summary>
    ''' These are shared session values, set once and read by every form.
    ''' </summary>
    Public Shared mainForm As FrmMain
    Public Shared userName As String
    Public Shared userMode As String
    Public Shared CompName As String
    Private Shared c As OleDbConnection
    Private Shared ccmd As OleDbCommand
    ''' <summary>
    ''' The database file is expected in the application's startup folder. The Jet 4.0 provider only
    ''' loads in a 32-bit process.
    ''' </summary>
    Public Shared str As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\labdb.mdb;Persist Security Info=False;Jet OLEDB:Database Password=" & "<db-password>"


#Region "Doller Amount in Words"
    Public Shared Function AmountInWords(ByVal amt As Double) As String
        amt = Math.Round(amt, 2)
        ' Amounts past the Integer range throw here.
        Dim intamt As String = Integer.Parse(Math.Truncate(amt))
        ' The fraction is scaled to paise, so 12.5 gives 50.
        Dim flamt As String = (Math.Round(amt - Integer.Parse(Math.Truncate(amt)), 2) * 100)
        Dim wrd As String = ""

        intamt = Trim(getWords(intamt))
        flamt = Trim(getWords(flamt))
        ' A zero part yields empty words and is left out, so 7.00 prints only Rupees.
        If intamt <> "" Then
            intamt = intamt & " Rupees "
        End If
        If flamt <> "" Then
            flamt = flamt & " Paise "
        End If
        wrd = intamt & flamt & " Only."
        Return wrd
    End Function

    Private Shared Function getWords(ByVal amt As String) As String
        Dim res As String = ""
        Dim sn As String = amt
        Dim L As Integer
        ' Each pass writes the highest remaining group and shortens sn. An empty sn gives length
        ' 0, which ends the loop.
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
                        sn = CInt(Right(sn, 1)).ToString()
                    Else
                        res = res & " " & getDigit(CInt(sn))
                        sn = ""
                    End If
                    Exit Select
                Case 3
                    ' "and" follows Hundred only when the last two digits are not zero: 305 reads
                    ' "Three Hundred and Five", and 300 reads "Three Hundred".
                    If CInt(sn) Mod 100 <> 0 Then
                        res = res & getDigit(Left(sn, 1)) & " Hundred and "
                    Else
                        res = res & getDigit(Left(sn, 1)) & " Hundred "
                    End If

                    ' CInt before ToString drops leading zeros, so the next pass picks its branch
                    ' by the digits that are left. For example, 105000 leaves "05000", which
                    ' becomes "5000" and is read as thousands.
                    sn = CInt(Right(sn, 2)).ToString()
                    Exit Select
                Case 4
                    res = res & getDigit(Left(sn, 1)) & " Thousand "
                    sn = CInt(Right(sn, 3)).ToString()
                    ' A remainder of 1 to 99 after the thousands gets "and", so 1005 reads "One
                    ' Thousand and Five". A zero remainder gets no "and".
                    If CInt(Val(sn)) < 100 And Val(sn) <> 0 Then
                        res = res & " and "
                    End If
                    Exit Select
                Case 5
                    If CInt(Left(sn, 2)) > 19 Then
                        res = res & getDigit(CInt(Left(sn, 1)) * 10)
                        res = res & getDigit(CInt(Mid(sn, 2, 1))) & " Thousand "
                    Else
                        res = res & getDigit(Left(sn, 2)) & " Thousand "
                    End If
                    sn = CInt(Right(sn, 3)).ToString()
                    If CInt(Val(sn)) < 100 And Val(sn) <> 0 Then
                        res = res & " and "
                    End If
                    Exit Select
                Case 6
                    res = res & getDigit(Left(sn, 1)) & " Lakhs "
                    sn = CInt(Right(sn, 5)).ToString()
                    Exit Select
                Case 7
                    If CInt(Left(sn, 2)) > 19 Then
                        res = res & getDigit(CInt(Left(sn, 1)) * 10)
                        res = res & getDigit(CInt(Mid(sn, 2, 1))) & " Lakhs "
                    Else
                        res = res & getDigit(Left(sn, 2)) & " Lakhs "
                    End If
                    sn = CInt(Right(sn, 5)).ToString()
                    Exit Select
                Case 8
                    res = res & getDigit(Left(sn, 1)) & " Core "
                    sn = CInt(Right(sn, 7)).ToString()
                    Exit Select
                Case 9
                    If CInt(Left(sn, 2)) > 19 Then
                        res = res & getDigit(CInt(Left(sn, 1)) * 10)
                        res = res & getDigit(CInt(Mid(sn, 2, 1))) & " Core "
                    Else
                        res = res & getDigit(Left(sn, 2)) & " Core "
                    End If
                    sn = CInt(Right(sn, 7)).ToString()
                    Exit Select
                Case 10
                    res = res & getDigit(Left(sn, 1)) & " Million "
                    sn = CInt(Right(sn, 9)).ToString()
                    Exit Select
                Case Else
                    sn = ""
                    Exit Select
            End Select
        Loop While L > 0
        Return res
    End Function

    ''' <summary>
    ''' Returns an empty string for 0 and for any value not listed. Callers rely on this so that
    ''' zero digits add no words.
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
                Return "Theirteen"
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
                Return "Ninteen"
            Case 20
                Return "Twenty"
            Case 30
                Return "Theirty"
            Case 40
                Return "Fourty"
            Case 50
                Return "Fifty"
            Case 60
                Return "Sixty"
            Case 70
                Return "Seventy"
            Case 80
                Return "Eighty"
            Case 90
                Return "Ninty"
            Case Else
                Return ""
        End Select
    End Function

#End Region
End Class
