' Stands in for the Jet SQL dialect of the Access database engine: it rewrites the SQL text the
' program writes for Access into SQL that SQLite runs with the same meaning.
'   #dd-MMM-yyyy [h:mm[:ss] [AM|PM]]#    -> 'YYYY-MM-DD HH:MM:SS'
'   a quoted date put into a DATETIME column by INSERT or UPDATE -> the same canonical text
'   a & b                                -> (COALESCE(a,'') || COALESCE(b,''))
'   a + b with a text operand            -> a || b
'   left(s,n)  cstr(x)  val(x)  cdate(x)  format(d,'...')  Now()
'   an alias of the select list used again later in the same list -> its expression
' Text inside string literals is left as written.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Jet

    Public NotInheritable Class JetSql

        Private Enum TK
            Space
            Word
            Str
            Num
            Op
            DateLit
            Param
            Expr
        End Enum

        Private Class Tok
            Public Kind As TK
            Public Text As String
            Public IsText As Boolean
            Public Sub New(ByVal kind As TK, ByVal text As String, Optional ByVal isText As Boolean = False)
                Me.Kind = kind
                Me.Text = text
                Me.IsText = isText
            End Sub
        End Class

        ' A bracketed part of the statement; Closed is False when its ")" is missing.
        Private Class Grp
            Public Items As New List(Of Object)
            Public Closed As Boolean
        End Class

        ''' <summary>
        ''' TOP is only listed here, so SELECT TOP n reaches SQLite unchanged. SQLite has no TOP and
        ''' rejects it.
        ''' </summary>
        Private Shared ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "select", "from", "where", "and", "or", "not", "as", "between", "like", "in", "is",
            "order", "group", "by", "having", "on", "set", "values", "into", "update", "delete", "insert",
            "desc", "asc", "distinct", "distinctrow", "join", "inner", "outer", "union", "all", "exists",
            "case", "when", "then", "else", "end", "limit", "top", "escape", "collate"}

        Private Shared ReadOnly TextFunctions As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "cstr", "format", "left", "right", "mid", "ucase", "lcase", "trim", "ltrim", "rtrim",
            "substr", "upper", "lower", "replace"}

        Private Shared ReadOnly Boundaries As New HashSet(Of String) From {",", ";", "=", "==", "<>", "!=", "<", ">", "<=", ">="}

        Private Shared ReadOnly Months() As String = {"january", "february", "march", "april", "may", "june",
            "july", "august", "september", "october", "november", "december"}

        ''' <summary>
        ''' Only day, month name and four-digit year are read, with an optional time. Jet also takes
        ''' #m/d/yyyy#, two-digit years and time-only literals such as #10:30#, which all fail here.
        ''' </summary>
        Private Shared ReadOnly DateRx As New Regex(
            "^\s*(\d{1,2})[-/ ]([A-Za-z]{3,})[-/ ](\d{4})(?:\s+(\d{1,2}):(\d{2})(?::(\d{2}))?(?:\s*([AaPp])\.?[Mm]\.?)?)?\s*$")

        Private ReadOnly schema As Dictionary(Of String, List(Of String()))
        Private ReadOnly textCols As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly allCols As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

        Private Sub New(ByVal schema As Dictionary(Of String, List(Of String())))
            Me.schema = schema
            If schema Is Nothing Then Return
            For Each cols As List(Of String()) In schema.Values
                For Each c As String() In cols
                    allCols.Add(c(0))
                    If c(1).Contains("CHAR") OrElse c(1).Contains("TEXT") OrElse c(1).Contains("CLOB") OrElse c(1).Contains("MEMO") Then
                        textCols.Add(c(0))
                    End If
                Next
            Next
        End Sub

        ''' <summary>
        ''' Turns Jet SQL into SQLite SQL. schema maps each table and view to its columns in order,
        ''' each {name, declared type}; without it, column types and names are not known, so only
        ''' literals and text functions make + join text.
        ''' </summary>
        Public Shared Function Translate(ByVal sql As String, Optional ByVal schema As Dictionary(Of String, List(Of String())) = Nothing) As String
            If String.IsNullOrEmpty(sql) Then Return sql
            Dim t As New JetSql(schema)
            Dim toks As List(Of Tok) = Tokenize(sql)
            t.FixDateStrings(toks)
            toks = t.ReuseAliases(toks)
            Dim root As New List(Of Object)
            Dim pos As Integer = 0
            Do
                Dim g As Grp = Nest(toks, pos)
                root.AddRange(g.Items)
                If g.Closed Then root.Add(New Tok(TK.Op, ")"))
            Loop While pos < toks.Count
            Return t.Level(root).Text
        End Function

        ''' <summary>
        ''' The date text of a Jet date (dd-MMM-yyyy, an optional h:mm[:ss] and AM/PM) as
        ''' 'YYYY-MM-DD HH:MM:SS' without quotes, or Nothing when it is not such a date. AM/PM is
        ''' ignored when the hour is 0 or above 12.
        ''' </summary>
        Public Shared Function ParseDate(ByVal s As String) As String
            Dim m As Match = DateRx.Match(s)
            If Not m.Success Then Return Nothing
            Dim mon As String = m.Groups(2).Value.ToLowerInvariant()
            Dim month As Integer = Array.FindIndex(Months, Function(x) x.StartsWith(mon)) + 1
            If month = 0 Then Return Nothing
            Dim h, mi, se As Integer
            If m.Groups(4).Success Then
                h = Integer.Parse(m.Groups(4).Value)
                mi = Integer.Parse(m.Groups(5).Value)
                If m.Groups(6).Success Then se = Integer.Parse(m.Groups(6).Value)
            End If
            If m.Groups(7).Success AndAlso h >= 1 AndAlso h <= 12 Then
                Dim pm As Boolean = m.Groups(7).Value.ToUpperInvariant() = "P"
                If pm AndAlso h < 12 Then h += 12
                If Not pm AndAlso h = 12 Then h = 0
            End If
            Try
                Return New DateTime(Integer.Parse(m.Groups(3).Value), month, Integer.Parse(m.Groups(1).Value), h, mi, se).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            Catch ex As ArgumentOutOfRangeException
                Return Nothing
            End Try
        End Function

        Private Shared Function Tokenize(ByVal s As String) As List(Of Tok)
            Dim res As New List(Of Tok)
            Dim i As Integer = 0
            Dim n As Integer = s.Length
            While i < n
                Dim c As Char = s(i)
                Dim j As Integer = i + 1
                Dim kind As TK
                Dim text As String = Nothing
                If Char.IsWhiteSpace(c) Then
                    While j < n AndAlso Char.IsWhiteSpace(s(j))
                        j += 1
                    End While
                    kind = TK.Space
                ElseIf c = "'"c Then
                    While j < n
                        If s(j) = "'"c Then
                            If j + 1 < n AndAlso s(j + 1) = "'"c Then
                                j += 2
                                Continue While
                            End If
                            j += 1
                            Exit While
                        End If
                        j += 1
                    End While
                    kind = TK.Str
                ElseIf c = """"c OrElse c = "["c Then
                    j = s.IndexOf(If(c = "["c, "]"c, """"c), i + 1)
                    j = If(j < 0, n, j + 1)
                    kind = TK.Word
                ElseIf c = "#"c Then
                    Dim e As Integer = s.IndexOf("#"c, i + 1)
                    Dim d As String = If(e < 0, Nothing, ParseDate(s.Substring(i + 1, e - i - 1)))
                    If d Is Nothing Then
                        Throw New JetException("Syntax error in date in query expression '" & s.Substring(i, If(e < 0, n, e + 1) - i) & "'.")
                    End If
                    j = e + 1
                    kind = TK.DateLit
                    text = "'" & d & "'"
                ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                    While j < n AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c OrElse
                            (s(j) = "."c AndAlso j + 1 < n AndAlso (Char.IsLetter(s(j + 1)) OrElse s(j + 1) = "_"c)))
                        j += 1
                    End While
                    kind = TK.Word
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso j < n AndAlso Char.IsDigit(s(j))) Then
                    While j < n AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "."c)
                        j += 1
                    End While
                    kind = TK.Num
                ElseIf c = "?"c Then
                    kind = TK.Param
                Else
                    ' Jet's \ (integer division), ^ and the Mod keyword pass through unchanged,
                    ' and SQLite has none of them.
                    If j < n AndAlso Array.IndexOf(New String() {"<>", "<=", ">=", "!=", "||", "=="}, s.Substring(i, 2)) >= 0 Then j += 1
                    kind = TK.Op
                End If
                res.Add(New Tok(kind, If(text, s.Substring(i, j - i))))
                i = j
            End While
            Return res
        End Function

        ' Reads tokens up to the ")" that closes the current bracket, or to the end.
        Private Shared Function Nest(ByVal toks As List(Of Tok), ByRef pos As Integer) As Grp
            Dim g As New Grp()
            While pos < toks.Count
                Dim t As Tok = toks(pos)
                pos += 1
                If t.Kind = TK.Op AndAlso t.Text = "(" Then
                    g.Items.Add(Nest(toks, pos))
                ElseIf t.Kind = TK.Op AndAlso t.Text = ")" Then
                    g.Closed = True
                    Return g
                Else
                    g.Items.Add(t)
                End If
            End While
            Return g
        End Function

        Private Function ColumnType(ByVal table As String, ByVal column As String, ByVal position As Integer) As String
            Dim cols As List(Of String()) = Nothing
            If schema Is Nothing OrElse Not schema.TryGetValue(table, cols) Then Return ""
            If column Is Nothing Then
                If position < cols.Count Then Return cols(position)(1)
                Return ""
            End If
            For Each c As String() In cols
                If String.Equals(c(0), column, StringComparison.OrdinalIgnoreCase) Then Return c(1)
            Next
            Return ""
        End Function

        ' A quoted date string stored into a DATETIME column becomes canonical text.
        Private Sub FixDate(ByVal t As Tok, ByVal table As String, ByVal column As String, ByVal position As Integer)
            If t.Kind <> TK.Str Then Return
            Dim ty As String = ColumnType(table, column, position)
            If Not (ty.Contains("DATE") OrElse ty.Contains("TIME")) Then Return
            Dim d As String = ParseDate(t.Text.Substring(1, Math.Max(0, t.Text.Length - 2)))
            If d IsNot Nothing Then t.Text = "'" & d & "'"
        End Sub

        ''' <summary>
        ''' INSERT INTO t [(cols)] VALUES (...) and UPDATE t SET col='...': quoted dates for
        ''' DATETIME columns are made canonical.
        ''' </summary>
        Private Sub FixDateStrings(ByVal toks As List(Of Tok))
            Dim w As List(Of Tok) = toks.FindAll(Function(x) x.Kind <> TK.Space)
            ' Only INSERT ... VALUES and UPDATE ... SET are covered, and only dd-MMM-yyyy text is
            ' converted. A quoted date in WHERE, in INSERT ... SELECT or in another format such as
            ' '5/3/2021' stays text, where Jet would convert it for a Date/Time column.
            If w.Count < 4 OrElse w(0).Kind <> TK.Word Then Return
            Dim first As String = w(0).Text.ToLowerInvariant()
            Dim k As Integer = 1
            If first = "insert" Then
                If w(k).Text.ToLowerInvariant() = "into" Then k += 1
                Dim table As String = w(k).Text
                k += 1
                Dim cols As List(Of String) = Nothing
                If k < w.Count AndAlso w(k).Text = "(" Then
                    cols = New List(Of String)
                    k += 1
                    While k < w.Count AndAlso w(k).Text <> ")"
                        If w(k).Kind = TK.Word Then cols.Add(w(k).Text)
                        k += 1
                    End While
                    k += 1
                End If
                If k + 1 >= w.Count OrElse w(k).Text.ToLowerInvariant() <> "values" OrElse w(k + 1).Text <> "(" Then Return
                k += 2
                Dim depth As Integer = 0
                Dim position As Integer = 0
                Dim item As New List(Of Tok)
                While k < w.Count
                    Dim t As Tok = w(k)
                    If t.Kind = TK.Op AndAlso t.Text = "(" Then depth += 1
                    If t.Kind = TK.Op AndAlso t.Text = ")" Then depth -= 1
                    If depth < 0 OrElse (depth = 0 AndAlso t.Kind = TK.Op AndAlso t.Text = ",") Then
                        If item.Count = 1 Then
                            If cols Is Nothing Then
                                FixDate(item(0), table, Nothing, position)
                            ElseIf position < cols.Count Then
                                FixDate(item(0), table, cols(position), 0)
                            End If
                        End If
                        If depth < 0 Then Exit While
                        item.Clear()
                        position += 1
                    Else
                        item.Add(t)
                    End If
                    k += 1
                End While
            ElseIf first = "update" Then
                Dim table As String = w(1).Text
                Dim depth As Integer = 0
                For k = 2 To w.Count - 3
                    If w(k).Text = "(" Then depth += 1
                    If w(k).Text = ")" Then depth -= 1
                    If depth = 0 AndAlso w(k).Kind = TK.Word AndAlso w(k + 1).Text = "=" AndAlso w(k + 2).Kind = TK.Str AndAlso
                            (k + 3 = w.Count OrElse w(k + 3).Text = "," OrElse w(k + 3).Text.ToLowerInvariant() = "where") Then
                        FixDate(w(k + 2), table, w(k).Text, 0)
                    End If
                Next
            End If
        End Sub

        ''' <summary>
        ''' Jet lets a later item of the select list use an earlier item's alias, as in
        ''' "(tamt-damt) as namt,namt-pamt as bamt". Such a use is replaced by the bracketed
        ''' expression when the name is not also a column.
        ''' </summary>
        Private Function ReuseAliases(ByVal toks As List(Of Tok)) As List(Of Tok)
            Dim depth As Integer = 0
            Dim selStart As Integer = -1
            Dim fromAt As Integer = toks.Count
            For i As Integer = 0 To toks.Count - 1
                Dim t As Tok = toks(i)
                If t.Kind = TK.Op AndAlso t.Text = "(" Then depth += 1
                If t.Kind = TK.Op AndAlso t.Text = ")" Then depth -= 1
                If depth = 0 AndAlso t.Kind = TK.Word Then
                    ' Only the first SELECT outside brackets is scanned. Reuse of an alias inside
                    ' a subquery or a later UNION part reaches SQLite as an unknown column, while
                    ' Jet accepts it in any select list.
                    If selStart < 0 AndAlso t.Text.ToLowerInvariant() = "select" Then
                        selStart = i + 1
                    ElseIf selStart >= 0 AndAlso t.Text.ToLowerInvariant() = "from" Then
                        fromAt = i
                        Exit For
                    End If
                End If
            Next
            If selStart < 0 Then Return toks

            Dim aliases As New Dictionary(Of String, List(Of Tok))(StringComparer.OrdinalIgnoreCase)
            Dim res As New List(Of Tok)(toks.GetRange(0, selStart))
            Dim item As New List(Of Tok)
            depth = 0
            For i As Integer = selStart To fromAt
                Dim t As Tok = If(i < fromAt, toks(i), Nothing)
                If t IsNot Nothing AndAlso t.Kind = TK.Op AndAlso t.Text = "(" Then depth += 1
                If t IsNot Nothing AndAlso t.Kind = TK.Op AndAlso t.Text = ")" Then depth -= 1
                If t IsNot Nothing AndAlso Not (depth = 0 AndAlso t.Kind = TK.Op AndAlso t.Text = ",") Then
                    item.Add(t)
                    Continue For
                End If
                Dim done As New List(Of Tok)
                For q As Integer = 0 To item.Count - 1
                    Dim x As Tok = item(q)
                    If x.Kind = TK.Word AndAlso aliases.ContainsKey(x.Text) AndAlso Not allCols.Contains(x.Text) AndAlso
                            Not NeighbourIs(item, q, -1, "as") AndAlso Not NeighbourIs(item, q, 1, "(") Then
                        done.Add(New Tok(TK.Op, "("))
                        done.AddRange(aliases(x.Text))
                        done.Add(New Tok(TK.Op, ")"))
                    Else
                        done.Add(x)
                    End If
                Next
                Dim ns As List(Of Integer) = NonSpace(done)
                If ns.Count >= 3 AndAlso done(ns(ns.Count - 1)).Kind = TK.Word AndAlso
                        done(ns(ns.Count - 2)).Text.ToLowerInvariant() = "as" AndAlso
                        Not aliases.ContainsKey(done(ns(ns.Count - 1)).Text) Then
                    aliases.Add(done(ns(ns.Count - 1)).Text, done.GetRange(ns(0), ns(ns.Count - 3) - ns(0) + 1))
                End If
                res.AddRange(done)
                If t IsNot Nothing Then res.Add(t)
                item.Clear()
            Next
            res.AddRange(toks.GetRange(fromAt, toks.Count - fromAt))
            Return res
        End Function

        Private Shared Function NonSpace(ByVal items As List(Of Tok)) As List(Of Integer)
            Dim r As New List(Of Integer)
            For i As Integer = 0 To items.Count - 1
                If items(i).Kind <> TK.Space Then r.Add(i)
            Next
            Return r
        End Function

        Private Shared Function NeighbourIs(ByVal items As List(Of Tok), ByVal at As Integer, ByVal stepBy As Integer, ByVal text As String) As Boolean
            Dim i As Integer = at + stepBy
            While i >= 0 AndAlso i < items.Count AndAlso items(i).Kind = TK.Space
                i += stepBy
            End While
            Return i >= 0 AndAlso i < items.Count AndAlso String.Equals(items(i).Text, text, StringComparison.OrdinalIgnoreCase)
        End Function

        ''' <summary>
        ''' Translates one bracket level: function calls and brackets first, then each operand run
        ''' between commas, keywords and comparisons. The result is text-typed when the level is a
        ''' single text expression.
        ''' </summary>
        Private Function Level(ByVal nodes As List(Of Object)) As Tok
            Dim items As New List(Of Tok)
            For Each n As Object In nodes
                Dim g As Grp = TryCast(n, Grp)
                If g Is Nothing Then
                    items.Add(CType(n, Tok))
                    Continue For
                End If
                Dim j As Integer = items.Count - 1
                While j >= 0 AndAlso items(j).Kind = TK.Space
                    j -= 1
                End While
                If j >= 0 AndAlso items(j).Kind = TK.Word AndAlso Not Keywords.Contains(items(j).Text) Then
                    Dim name As String = items(j).Text
                    Dim ws As String = Concat(items.GetRange(j + 1, items.Count - j - 1))
                    items.RemoveRange(j, items.Count - j)
                    items.Add(CallOf(name, ws, g))
                Else
                    Dim inner As Tok = Level(g.Items)
                    items.Add(New Tok(TK.Expr, "(" & inner.Text & If(g.Closed, ")", ""), inner.IsText))
                End If
            Next

            Dim sb As New StringBuilder()
            Dim seg As New List(Of Tok)
            Dim bounds As Integer = 0
            Dim last As Tok = Nothing
            For Each it As Tok In items
                If (it.Kind = TK.Op AndAlso Boundaries.Contains(it.Text)) OrElse (it.Kind = TK.Word AndAlso Keywords.Contains(it.Text)) Then
                    If seg.Count > 0 Then
                        last = Segment(seg)
                        sb.Append(last.Text)
                        seg.Clear()
                    End If
                    sb.Append(it.Text)
                    bounds += 1
                Else
                    seg.Add(it)
                End If
            Next
            If seg.Count > 0 Then
                last = Segment(seg)
                sb.Append(last.Text)
            End If
            Return New Tok(TK.Expr, sb.ToString(), bounds = 0 AndAlso last IsNot Nothing AndAlso last.IsText)
        End Function

        ' One run of operands: & joins first (lowest precedence), then + within each part.
        Private Function Segment(ByVal seg As List(Of Tok)) As Tok
            Dim a As Integer = 0
            Dim b As Integer = seg.Count - 1
            While a <= b AndAlso seg(a).Kind = TK.Space
                a += 1
            End While
            While b >= a AndAlso seg(b).Kind = TK.Space
                b -= 1
            End While
            Dim lead As String = Concat(seg.GetRange(0, a))
            Dim trail As String = Concat(seg.GetRange(b + 1, seg.Count - b - 1))
            Dim core As List(Of Tok) = seg.GetRange(a, b - a + 1)
            Dim parts As List(Of List(Of Tok)) = SplitAt(core, "&")
            Dim r As Tok
            If parts.Count > 1 Then
                Dim pieces As New List(Of String)
                For Each p As List(Of Tok) In parts
                    p = Trim(p)
                    Dim e As Tok = Plus(p)
                    If p.Count = 1 AndAlso p(0).Kind = TK.Str Then
                        pieces.Add(e.Text)
                    ElseIf e.IsText Then
                        pieces.Add("COALESCE(" & e.Text & ",'')")
                    Else
                        pieces.Add("COALESCE(" & TextOf(e.Text) & ",'')")
                    End If
                Next
                r = New Tok(TK.Expr, "(" & String.Join(" || ", pieces) & ")", True)
            Else
                r = Plus(core)
            End If
            Return New Tok(TK.Expr, lead & r.Text & trail, r.IsText)
        End Function

        ' a + b + c becomes a || b || c when any single-operand term is text.
        Private Function Plus(ByVal core As List(Of Tok)) As Tok
            Dim terms As List(Of List(Of Tok)) = SplitAt(core, "+")
            If terms.Count = 1 Then Return New Tok(TK.Expr, Concat(core), IsTextTerm(core))
            If Not terms.Exists(AddressOf IsTextTerm) Then Return New Tok(TK.Expr, Concat(core), False)
            Dim pieces As New List(Of String)
            For Each t As List(Of Tok) In terms
                Dim tt As List(Of Tok) = Trim(t)
                If tt.Exists(Function(x) x.Kind = TK.Op) Then
                    pieces.Add("(" & Concat(tt) & ")")
                Else
                    pieces.Add(Concat(t))
                End If
            Next
            Return New Tok(TK.Expr, String.Join("||", pieces), True)
        End Function

        Private Function IsTextTerm(ByVal term As List(Of Tok)) As Boolean
            Dim t As List(Of Tok) = Trim(term)
            If t.Count <> 1 Then Return False
            ' A ? parameter never counts as text, so ? + ? stays numeric addition even when both
            ' bound values are strings, which Jet would join.
            Select Case t(0).Kind
                Case TK.Str
                    Return True
                Case TK.Expr
                    Return t(0).IsText
                Case TK.Word
                    Dim name As String = t(0).Text
                    name = name.Substring(name.LastIndexOf("."c) + 1)
                    ' Types are looked up by column name across all tables. A number column that
                    ' shares its name with a text column elsewhere therefore makes + join text,
                    ' unlike Jet.
                    Return Not Keywords.Contains(name) AndAlso textCols.Contains(name)
            End Select
            Return False
        End Function

        Private Function CallOf(ByVal name As String, ByVal ws As String, ByVal g As Grp) As Tok
            Dim raw As List(Of List(Of Object)) = SplitArgs(g.Items)
            Dim a As New List(Of Tok)
            For Each x As List(Of Object) In raw
                a.Add(Level(x))
            Next
            Select Case name.ToLowerInvariant()
                Case "left"
                    If a.Count = 2 Then Return New Tok(TK.Expr, "substr(" & a(0).Text & ",1," & a(1).Text & ")", True)
                Case "cstr"
                    ' A Null argument gives NULL here, where Jet's CStr fails on Null.
                    If a.Count = 1 Then Return New Tok(TK.Expr, TextOf(a(0).Text.Trim()), True)
                Case "val"
                    ' CAST keeps only the leading number, so '1 2 3' gives 1 and '&H10' gives 0.
                    ' Jet's Val skips blanks, giving 123, and reads &H as hex, giving 16.
                    ' Val(Null) is an error in Jet but NULL here.
                    If a.Count = 1 Then Return New Tok(TK.Expr, "CAST(" & a(0).Text & " AS REAL)")
                Case "now"
                    If a.Count = 1 AndAlso a(0).Text.Trim() = "" Then Return New Tok(TK.Expr, "datetime('now','localtime')")
                Case "format"
                    ' Only a two-argument call with a literal pattern is rewritten. Number formats
                    ' and named formats such as 'Short Date' are not, and such calls keep the name
                    ' format for SQLite.
                    Dim p As String = Literal(raw, 1)
                    If a.Count = 2 AndAlso p IsNot Nothing Then Return New Tok(TK.Expr, FormatOf(a(0).Text.Trim(), p), True)
                Case "cdate"
                    If a.Count = 1 Then
                        ' cdate(format(d,'MMM-yyyy')) is the first day of d's month.
                        Dim inner As List(Of Object) = TrimNodes(raw(0))
                        If inner.Count = 2 AndAlso TypeOf inner(0) Is Tok AndAlso TypeOf inner(1) Is Grp AndAlso
                                String.Equals(CType(inner(0), Tok).Text, "format", StringComparison.OrdinalIgnoreCase) Then
                            Dim fargs As List(Of List(Of Object)) = SplitArgs(CType(inner(1), Grp).Items)
                            Dim p As String = Literal(fargs, 1)
                            If fargs.Count = 2 AndAlso p IsNot Nothing Then
                                Return New Tok(TK.Expr, "strftime('%Y-" & If(p.Contains("M"), "%m", "01") & "-" &
                                    If(p.Contains("d"), "%d", "01") & " 00:00:00'," & Level(fargs(0)).Text.Trim() & ")")
                            End If
                        End If
                        ' Any other argument passes through unconverted, so cdate('5/3/2021')
                        ' stays that text. Jet's CDate turns text into a date by the system's date
                        ' settings.
                        Dim s As String = Literal(raw, 0)
                        If s IsNot Nothing AndAlso ParseDate(s) IsNot Nothing Then Return New Tok(TK.Expr, "'" & ParseDate(s) & "'")
                        Return New Tok(TK.Expr, "(" & a(0).Text & ")")
                    End If
            End Select
            Dim args As New List(Of String)
            For Each x As Tok In a
                args.Add(x.Text)
            Next
            ' Any other function, such as IIf, Nz, Mid or Len, keeps its Jet name and arguments,
            ' so SQLite must have a function of that name.
            Return New Tok(TK.Expr, name & ws & "(" & String.Join(",", args) & If(g.Closed, ")", ""), TextFunctions.Contains(name))
        End Function

        ''' <summary>
        ''' format(d,'pattern') for the parts dd, MM, MMM, yy and yyyy; other characters are kept.
        ''' </summary>
        Private Shared Function FormatOf(ByVal d As String, ByVal p As String) As String
            Dim parts As New List(Of String)
            Dim f As New StringBuilder()
            Dim i As Integer = 0
            ' Tokens are case-sensitive here, while Jet's Format reads date parts in either case.
            ' On 5 March 2021, 'dd/mm/yyyy' gives '05/mm/2021' here, and 'MMMM' gives 'MarM' where
            ' Jet gives 'March'.
            While i < p.Length
                Dim rest As String = p.Substring(i)
                If rest.StartsWith("yyyy") Then
                    f.Append("%Y")
                    i += 4
                ElseIf rest.StartsWith("yy") Then
                    FlushFormat(parts, f, d)
                    parts.Add("substr(strftime('%Y'," & d & "),3)")
                    i += 2
                ElseIf rest.StartsWith("MMM") Then
                    FlushFormat(parts, f, d)
                    ' Month abbreviations are always English here, whereas Jet's Format uses the
                    ' system's month names.
                    parts.Add("substr('JanFebMarAprMayJunJulAugSepOctNovDec',strftime('%m'," & d & ")*3-2,3)")
                    i += 3
                ElseIf rest.StartsWith("MM") Then
                    f.Append("%m")
                    i += 2
                ElseIf rest.StartsWith("dd") Then
                    f.Append("%d")
                    i += 2
                Else
                    f.Append(If(p(i) = "%"c, "%%", If(p(i) = "'"c, "''", p(i).ToString())))
                    i += 1
                End If
            End While
            FlushFormat(parts, f, d)
            Return "(" & String.Join("||", parts) & ")"
        End Function

        Private Shared Sub FlushFormat(ByVal parts As List(Of String), ByVal f As StringBuilder, ByVal d As String)
            If f.Length = 0 Then Return
            parts.Add("strftime('" & f.ToString() & "'," & d & ")")
            f.Clear()
        End Sub

        ' x as text the way CStr gives it: a whole REAL has no ".0".
        Private Shared Function TextOf(ByVal x As String) As String
            Return "CASE WHEN typeof(" & x & ")='real' AND " & x & "=CAST(" & x & " AS INTEGER) THEN CAST(CAST(" & x &
                " AS INTEGER) AS TEXT) ELSE CAST(" & x & " AS TEXT) END"
        End Function

        ' The unquoted text of argument i when it is a single string literal, else Nothing.
        Private Shared Function Literal(ByVal args As List(Of List(Of Object)), ByVal i As Integer) As String
            If i >= args.Count Then Return Nothing
            Dim x As List(Of Object) = TrimNodes(args(i))
            If x.Count <> 1 OrElse Not TypeOf x(0) Is Tok OrElse CType(x(0), Tok).Kind <> TK.Str Then Return Nothing
            Dim s As String = CType(x(0), Tok).Text
            Return s.Substring(1, Math.Max(0, s.Length - 2)).Replace("''", "'")
        End Function

        Private Shared Function SplitArgs(ByVal nodes As List(Of Object)) As List(Of List(Of Object))
            Dim res As New List(Of List(Of Object)) From {New List(Of Object)}
            For Each n As Object In nodes
                Dim t As Tok = TryCast(n, Tok)
                If t IsNot Nothing AndAlso t.Kind = TK.Op AndAlso t.Text = "," Then
                    res.Add(New List(Of Object))
                Else
                    res(res.Count - 1).Add(n)
                End If
            Next
            Return res
        End Function

        Private Shared Function TrimNodes(ByVal nodes As List(Of Object)) As List(Of Object)
            Return nodes.FindAll(Function(n) Not (TypeOf n Is Tok AndAlso CType(n, Tok).Kind = TK.Space))
        End Function

        Private Shared Function SplitAt(ByVal items As List(Of Tok), ByVal op As String) As List(Of List(Of Tok))
            Dim res As New List(Of List(Of Tok)) From {New List(Of Tok)}
            For Each t As Tok In items
                If t.Kind = TK.Op AndAlso t.Text = op Then
                    res.Add(New List(Of Tok))
                Else
                    res(res.Count - 1).Add(t)
                End If
            Next
            Return res
        End Function

        ' Without the spaces at either end.
        Private Shared Function Trim(ByVal items As List(Of Tok)) As List(Of Tok)
            Dim a As Integer = 0
            Dim b As Integer = items.Count - 1
            While a <= b AndAlso items(a).Kind = TK.Space
                a += 1
            End While
            While b >= a AndAlso items(b).Kind = TK.Space
                b -= 1
            End While
            Return items.GetRange(a, b - a + 1)
        End Function

        Private Shared Function Concat(ByVal items As List(Of Tok)) As String
            Dim sb As New StringBuilder()
            For Each t As Tok In items
                sb.Append(t.Text)
            Next
            Return sb.ToString()
        End Function
    End Class

End Namespace
