' Part of the Jet replacement (see JetConnection.vb): turns the Jet SQL dialect the code sends into
' SQLite SQL. A tokenizer reads the text (so quotes, brackets and "&" inside literals stay as they
' are); then, on the tokens: "…" literals become '…'; & joins text with Null as ""; CDATE("…") in
' the current culture, Now() and DatePart become SQLite date text and functions; SELECT TOP n becomes
' LIMIT n; DELETE * FROM, DELETE t.* FROM <joins>, UPDATE t SET t.col =; and the Jet DDL that
' DatabaseUpdate sends (ALTER COLUMN and ADD CONSTRAINT need nothing on SQLite; text columns compare
' without case; Yes/No columns and NOT NULL columns get Jet's default).

Imports System.Globalization
Imports System.Text

Public NotInheritable Class JetSqlTranslator

    Friend Enum TokenKind
        Space
        Word
        Bracketed
        Text      'a literal, already in SQLite form ('…')
        Number
        Symbol
        Raw       'SQLite text made by a rewrite; an operand
    End Enum

    Friend Class Token
        Public ReadOnly Kind As TokenKind
        Public ReadOnly Value As String
        Public Sub New(ByVal kind As TokenKind, ByVal value As String)
            Me.Kind = kind
            Me.Value = value
        End Sub
        Public Function IsWord(ByVal word As String) As Boolean
            Return Kind = TokenKind.Word AndAlso String.Equals(Value, word, StringComparison.OrdinalIgnoreCase)
        End Function
        Public Function IsSymbol(ByVal symbol As String) As Boolean
            Return Kind = TokenKind.Symbol AndAlso Value = symbol
        End Function
        Public ReadOnly Property IsName() As Boolean
            Get
                Return Kind = TokenKind.Word OrElse Kind = TokenKind.Bracketed
            End Get
        End Property
    End Class

    Private Shared ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "AS", "ON", "BY", "ORDER", "GROUP", "HAVING", "INNER",
        "LEFT", "RIGHT", "OUTER", "JOIN", "UNION", "ALL", "INSERT", "INTO", "VALUES", "UPDATE", "SET", "DELETE",
        "LIKE", "IN", "IS", "BETWEEN", "CASE", "WHEN", "THEN", "ELSE", "END", "DISTINCT", "TOP", "ASC", "DESC",
        "CREATE", "TABLE", "ALTER", "ADD", "COLUMN", "DROP", "EXISTS", "MOD"}

    'What a statement turned into.
    Public NotInheritable Class Translation
        Private ReadOnly m_strSql As String
        Private ReadOnly m_colSelect As List(Of Token)

        Friend Sub New(ByVal sql As String, ByVal selectTokens As List(Of Token))
            m_strSql = sql
            m_colSelect = selectTokens
        End Sub

        Public ReadOnly Property Sql() As String
            Get
                Return m_strSql
            End Get
        End Property

        'The table or alias each result column of the SELECT comes from, as the SQL writes it ("" for
        'an expression or a renamed column); Nothing when the select list can't be followed.
        'columnCount tells how many columns a table has, for "t.*".
        Public Function SelectQualifiers(ByVal columnCount As Func(Of String, Integer)) As List(Of String)
            If m_colSelect Is Nothing Then Return Nothing
            Dim colResult As New List(Of String)
            For Each colItem As List(Of Token) In SplitTopLevel(SelectList(m_colSelect), ",")
                Dim colSig As List(Of Token) = colItem.FindAll(Function(t) t.Kind <> TokenKind.Space)
                If colSig.Count = 1 AndAlso colSig(0).IsSymbol("*") Then Return Nothing
                If colSig.Count = 3 AndAlso colSig(0).IsName AndAlso colSig(1).IsSymbol(".") AndAlso colSig(2).IsSymbol("*") Then
                    Dim strTable As String = Unbracket(colSig(0).Value)
                    Dim intCount As Integer = columnCount(strTable)
                    If intCount = 0 Then intCount = columnCount(AliasedTable(strTable))
                    If intCount = 0 Then Return Nothing
                    For i As Integer = 1 To intCount
                        colResult.Add(strTable)
                    Next
                ElseIf colSig.Count = 3 AndAlso colSig(0).IsName AndAlso colSig(1).IsSymbol(".") AndAlso colSig(2).IsName Then
                    colResult.Add(Unbracket(colSig(0).Value))
                Else
                    colResult.Add("")
                End If
            Next
            Return colResult
        End Function

        Private Function AliasedTable(ByVal aliasName As String) As String
            For i As Integer = 0 To m_colSelect.Count - 1
                If m_colSelect(i).IsWord("AS") Then
                    Dim n As Integer = NextSig(m_colSelect, i + 1)
                    Dim p As Integer = PrevSig(m_colSelect, i - 1)
                    If n < m_colSelect.Count AndAlso p >= 0 AndAlso String.Equals(Unbracket(m_colSelect(n).Value), aliasName, StringComparison.OrdinalIgnoreCase) Then Return Unbracket(m_colSelect(p).Value)
                End If
            Next
            Return aliasName
        End Function
    End Class

    Public Shared Function Translate(ByVal jetSql As String) As Translation
        Dim colOut As New List(Of String)
        Dim colSelect As List(Of Token) = Nothing
        For Each colStatement As List(Of Token) In SplitTopLevel(Tokenize(If(jetSql, "")), ";")
            Dim colTokens As List(Of Token) = TranslateStatement(colStatement)
            If colTokens Is Nothing Then Continue For
            Dim intFirst As Integer = NextSig(colTokens, 0)
            If intFirst < colTokens.Count AndAlso colTokens(intFirst).IsWord("SELECT") Then colSelect = colTokens
            Dim strText As String = Join(colTokens)
            If strText.Trim() <> "" Then colOut.Add(strText)
        Next
        Return New Translation(String.Join(";", colOut), colSelect)
    End Function

    'Dates are kept as ISO text, which sorts and compares as the dates do.
    Public Shared Function FormatDate(ByVal value As DateTime) As String
        Return value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
    End Function

#Region "Tokens"
    Private Shared Function Tokenize(ByVal sql As String) As List(Of Token)
        Dim colTokens As New List(Of Token)
        Dim i As Integer = 0
        While i < sql.Length
            Dim c As Char = sql(i)
            Dim j As Integer = i + 1
            If Char.IsWhiteSpace(c) Then
                While j < sql.Length AndAlso Char.IsWhiteSpace(sql(j))
                    j += 1
                End While
                colTokens.Add(New Token(TokenKind.Space, sql.Substring(i, j - i)))
            ElseIf c = """"c OrElse c = "'"c Then
                Dim sbValue As New StringBuilder()
                While j < sql.Length
                    If sql(j) = c Then
                        If j + 1 < sql.Length AndAlso sql(j + 1) = c Then
                            sbValue.Append(c)
                            j += 2
                            Continue While
                        End If
                        j += 1
                        Exit While
                    End If
                    sbValue.Append(sql(j))
                    j += 1
                End While
                colTokens.Add(New Token(TokenKind.Text, Quote(sbValue.ToString())))
            ElseIf c = "["c Then
                j = sql.IndexOf("]"c, i)
                j = If(j < 0, sql.Length, j + 1)
                colTokens.Add(New Token(TokenKind.Bracketed, sql.Substring(i, j - i)))
            ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c OrElse sql(j) = "$"c)
                    j += 1
                End While
                colTokens.Add(New Token(TokenKind.Word, sql.Substring(i, j - i)))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso j < sql.Length AndAlso Char.IsDigit(sql(j))) Then
                While j < sql.Length AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c)
                    j += 1
                End While
                colTokens.Add(New Token(TokenKind.Number, sql.Substring(i, j - i)))
            Else
                If j < sql.Length AndAlso {"<=", ">=", "<>", "!=", "||"}.Contains(sql.Substring(i, 2)) Then j += 1
                colTokens.Add(New Token(TokenKind.Symbol, sql.Substring(i, j - i)))
            End If
            i = j
        End While
        Return colTokens
    End Function

    Private Shared Function Quote(ByVal value As String) As String
        Return "'" & value.Replace("'", "''") & "'"
    End Function

    Private Shared Function Unquote(ByVal literal As String) As String
        Return literal.Substring(1, literal.Length - 2).Replace("''", "'")
    End Function

    Private Shared Function Unbracket(ByVal name As String) As String
        If name.StartsWith("[") Then Return name.Trim("["c, "]"c)
        Return name
    End Function

    Private Shared Function Join(ByVal tokens As IEnumerable(Of Token)) As String
        Dim sbText As New StringBuilder()
        For Each objToken As Token In tokens
            sbText.Append(objToken.Value)
        Next
        Return sbText.ToString()
    End Function

    Private Shared Function NextSig(ByVal tokens As List(Of Token), ByVal index As Integer) As Integer
        While index < tokens.Count AndAlso tokens(index).Kind = TokenKind.Space
            index += 1
        End While
        Return index
    End Function

    Private Shared Function PrevSig(ByVal tokens As List(Of Token), ByVal index As Integer) As Integer
        While index >= 0 AndAlso tokens(index).Kind = TokenKind.Space
            index -= 1
        End While
        Return index
    End Function

    'Index of the ")" that closes the "(" at index (or the end).
    Private Shared Function CloseParen(ByVal tokens As List(Of Token), ByVal index As Integer) As Integer
        Dim intDepth As Integer = 0
        For i As Integer = index To tokens.Count - 1
            If tokens(i).IsSymbol("(") Then intDepth += 1
            If tokens(i).IsSymbol(")") Then
                intDepth -= 1
                If intDepth = 0 Then Return i
            End If
        Next
        Return tokens.Count - 1
    End Function

    'Index of the first top-level token that is one of the words, from index on; tokens.Count if none.
    Private Shared Function FindTopLevel(ByVal tokens As List(Of Token), ByVal index As Integer, ParamArray words() As String) As Integer
        Dim intDepth As Integer = 0
        For i As Integer = index To tokens.Count - 1
            If tokens(i).IsSymbol("(") Then intDepth += 1
            If tokens(i).IsSymbol(")") Then intDepth -= 1
            If intDepth = 0 AndAlso words.Any(Function(w) tokens(i).IsWord(w) OrElse tokens(i).IsSymbol(w)) Then Return i
        Next
        Return tokens.Count
    End Function

    Private Shared Function SplitTopLevel(ByVal tokens As List(Of Token), ByVal separator As String) As List(Of List(Of Token))
        Dim colParts As New List(Of List(Of Token))
        Dim colPart As New List(Of Token)
        Dim intDepth As Integer = 0
        For Each objToken As Token In tokens
            If objToken.IsSymbol("(") Then intDepth += 1
            If objToken.IsSymbol(")") Then intDepth -= 1
            If intDepth = 0 AndAlso objToken.IsSymbol(separator) Then
                colParts.Add(colPart)
                colPart = New List(Of Token)
            Else
                colPart.Add(objToken)
            End If
        Next
        colParts.Add(colPart)
        Return colParts
    End Function

    'The tokens between SELECT [DISTINCT] and FROM.
    Private Shared Function SelectList(ByVal tokens As List(Of Token)) As List(Of Token)
        Dim intStart As Integer = NextSig(tokens, 0) + 1
        Dim n As Integer = NextSig(tokens, intStart)
        If n < tokens.Count AndAlso tokens(n).IsWord("DISTINCT") Then intStart = n + 1
        Dim intFrom As Integer = FindTopLevel(tokens, intStart, "FROM")
        Return tokens.GetRange(intStart, intFrom - intStart)
    End Function
#End Region

#Region "Statements"
    Private Shared Function TranslateStatement(ByVal tokens As List(Of Token)) As List(Of Token)
        Dim intFirst As Integer = NextSig(tokens, 0)
        If intFirst >= tokens.Count Then Return Nothing
        Dim colTokens As List(Of Token) = TranslateExpressions(tokens)
        Dim objFirst As Token = colTokens(intFirst)
        If objFirst.IsWord("SELECT") Then Return TranslateTop(colTokens)
        If objFirst.IsWord("DELETE") Then Return TranslateDelete(colTokens, intFirst)
        If objFirst.IsWord("UPDATE") Then Return TranslateUpdate(colTokens)
        If objFirst.IsWord("ALTER") Then Return TranslateAlterTable(colTokens, intFirst)
        If objFirst.IsWord("CREATE") Then Return TranslateCreateTable(colTokens)
        If objFirst.IsWord("INSERT") Then
            Dim intSelect As Integer = FindTopLevel(colTokens, intFirst, "SELECT")
            If intSelect < colTokens.Count Then
                Dim colSelect As List(Of Token) = TranslateTop(colTokens.GetRange(intSelect, colTokens.Count - intSelect))
                Return colTokens.GetRange(0, intSelect).Concat(colSelect).ToList()
            End If
        End If
        Return colTokens
    End Function

    'SELECT TOP n … → SELECT … LIMIT n
    Private Shared Function TranslateTop(ByVal tokens As List(Of Token)) As List(Of Token)
        Dim intTop As Integer = NextSig(tokens, NextSig(tokens, 0) + 1)
        If intTop < tokens.Count AndAlso tokens(intTop).IsWord("DISTINCT") Then intTop = NextSig(tokens, intTop + 1)
        If intTop >= tokens.Count OrElse Not tokens(intTop).IsWord("TOP") Then Return tokens
        Dim intCount As Integer = NextSig(tokens, intTop + 1)
        Dim colResult As New List(Of Token)(tokens)
        Dim strCount As String = colResult(intCount).Value
        colResult.RemoveRange(intTop, intCount + 1 - intTop)
        colResult.Add(New Token(TokenKind.Raw, " LIMIT " & strCount))
        Return colResult
    End Function

    'DELETE * FROM t … → DELETE FROM t …; DELETE t.*, … FROM <joins> WHERE … → DELETE FROM t WHERE rowid IN (SELECT t.rowid FROM <joins> WHERE …)
    Private Shared Function TranslateDelete(ByVal tokens As List(Of Token), ByVal first As Integer) As List(Of Token)
        Dim intTarget As Integer = NextSig(tokens, first + 1)
        If intTarget >= tokens.Count OrElse tokens(intTarget).IsWord("FROM") Then Return tokens
        Dim intFrom As Integer = FindTopLevel(tokens, intTarget, "FROM")
        If intFrom >= tokens.Count Then Return tokens
        If tokens(intTarget).IsSymbol("*") Then Return tokens.GetRange(0, intTarget).Concat(tokens.Skip(intFrom)).ToList()
        Dim strTable As String = tokens(intTarget).Value
        Dim strRest As String = Join(tokens.Skip(intFrom + 1))
        Return New List(Of Token) From {New Token(TokenKind.Raw, "DELETE FROM " & strTable & " WHERE rowid IN (SELECT " & strTable & ".rowid FROM " & strRest & ")")}
    End Function

    'UPDATE t SET t.a = …, t.b = … → UPDATE t SET a = …, b = …
    Private Shared Function TranslateUpdate(ByVal tokens As List(Of Token)) As List(Of Token)
        Dim intSet As Integer = FindTopLevel(tokens, 0, "SET")
        Dim intWhere As Integer = FindTopLevel(tokens, intSet, "WHERE")
        Dim colResult As New List(Of Token)(tokens.Take(intSet + 1))
        Dim blnItemStart As Boolean = True
        Dim intDepth As Integer = 0
        Dim i As Integer = intSet + 1
        While i < tokens.Count
            Dim objToken As Token = tokens(i)
            If i < intWhere AndAlso intDepth = 0 AndAlso blnItemStart AndAlso objToken.IsName Then
                Dim intDot As Integer = NextSig(tokens, i + 1)
                Dim intColumn As Integer = NextSig(tokens, intDot + 1)
                If intColumn < intWhere AndAlso tokens(intDot).IsSymbol(".") AndAlso tokens(intColumn).IsName Then
                    i = intColumn
                    objToken = tokens(i)
                End If
            End If
            If objToken.Kind <> TokenKind.Space Then blnItemStart = False
            If objToken.IsSymbol("(") Then intDepth += 1
            If objToken.IsSymbol(")") Then intDepth -= 1
            If intDepth = 0 AndAlso objToken.IsSymbol(",") Then blnItemStart = True
            colResult.Add(objToken)
            i += 1
        End While
        Return colResult
    End Function

    'ALTER TABLE t ALTER COLUMN … and ADD CONSTRAINT …: SQLite neither needs nor takes them.
    Private Shared Function TranslateAlterTable(ByVal tokens As List(Of Token), ByVal first As Integer) As List(Of Token)
        Dim intTable As Integer = NextSig(tokens, first + 1)
        If intTable >= tokens.Count OrElse Not tokens(intTable).IsWord("TABLE") Then Return tokens
        Dim intAction As Integer = NextSig(tokens, NextSig(tokens, intTable + 1) + 1)
        If intAction >= tokens.Count Then Return tokens
        If tokens(intAction).IsWord("ALTER") Then Return Nothing
        If Not tokens(intAction).IsWord("ADD") Then Return tokens
        Dim intWhat As Integer = NextSig(tokens, intAction + 1)
        If intWhat >= tokens.Count OrElse tokens(intWhat).IsWord("CONSTRAINT") Then Return Nothing
        If tokens(intWhat).IsWord("COLUMN") Then intWhat = NextSig(tokens, intWhat + 1)
        Return tokens.GetRange(0, intWhat).Concat(ColumnDefinition(tokens.Skip(intWhat).ToList())).ToList()
    End Function

    Private Shared Function TranslateCreateTable(ByVal tokens As List(Of Token)) As List(Of Token)
        Dim intOpen As Integer = tokens.FindIndex(Function(t) t.IsSymbol("("))
        If intOpen < 0 OrElse Not tokens.Take(intOpen).Any(Function(t) t.IsWord("TABLE")) Then Return tokens
        Dim intClose As Integer = CloseParen(tokens, intOpen)
        Dim colResult As New List(Of Token)(tokens.Take(intOpen + 1))
        Dim blnFirst As Boolean = True
        For Each colDefinition As List(Of Token) In SplitTopLevel(tokens.GetRange(intOpen + 1, intClose - intOpen - 1), ",")
            If Not blnFirst Then colResult.Add(New Token(TokenKind.Symbol, ","))
            blnFirst = False
            Dim intName As Integer = NextSig(colDefinition, 0)
            If intName < colDefinition.Count AndAlso {"CONSTRAINT", "PRIMARY", "FOREIGN", "UNIQUE"}.Any(Function(w) colDefinition(intName).IsWord(w)) Then
                colResult.AddRange(colDefinition)
            Else
                colResult.AddRange(ColumnDefinition(colDefinition))
            End If
        Next
        colResult.AddRange(tokens.Skip(intClose))
        Return colResult
    End Function

    'A Jet column: text compares without case; Yes/No, and NOT NULL without a default, start at Jet's default.
    Private Shared Function ColumnDefinition(ByVal tokens As List(Of Token)) As List(Of Token)
        Dim intType As Integer = NextSig(tokens, NextSig(tokens, 0) + 1)
        If intType >= tokens.Count Then Return tokens
        Dim strType As String = tokens(intType).Value.ToUpperInvariant()
        Dim blnText As Boolean = {"TEXT", "MEMO", "CHAR", "VARCHAR", "LONGTEXT", "STRING"}.Contains(strType)
        Dim blnHasDefault As Boolean = tokens.Any(Function(t) t.IsWord("DEFAULT"))
        Dim blnNotNull As Boolean = tokens.Where(Function(t) t.Kind <> TokenKind.Space).Zip(tokens.Where(Function(t) t.Kind <> TokenKind.Space).Skip(1), Function(a, b) a.IsWord("NOT") AndAlso b.IsWord("NULL")).Any(Function(x) x)
        Dim colResult As New List(Of Token)(tokens)
        If blnText AndAlso Not tokens.Any(Function(t) t.IsWord("COLLATE")) Then colResult.Add(New Token(TokenKind.Raw, " COLLATE NOCASE"))
        If Not blnHasDefault Then
            If {"YESNO", "BIT", "LOGICAL", "BOOLEAN"}.Contains(strType) OrElse (blnNotNull AndAlso Not blnText) Then
                colResult.Add(New Token(TokenKind.Raw, " DEFAULT 0"))
            ElseIf blnNotNull Then
                colResult.Add(New Token(TokenKind.Raw, " DEFAULT ''"))
            End If
        End If
        Return colResult
    End Function
#End Region

#Region "Expressions"
    'CDATE, Now, DatePart, then & (whose operands may hold them).
    Private Shared Function TranslateExpressions(ByVal tokens As List(Of Token)) As List(Of Token)
        Return TranslateConcatenation(TranslateFunctions(tokens))
    End Function

    Private Shared Function TranslateFunctions(ByVal tokens As List(Of Token)) As List(Of Token)
        Dim colResult As New List(Of Token)
        Dim i As Integer = 0
        While i < tokens.Count
            Dim objToken As Token = tokens(i)
            Dim intOpen As Integer = NextSig(tokens, i + 1)
            If objToken.Kind = TokenKind.Word AndAlso intOpen < tokens.Count AndAlso tokens(intOpen).IsSymbol("(") AndAlso
               (objToken.IsWord("CDATE") OrElse objToken.IsWord("NOW") OrElse objToken.IsWord("DATEPART")) Then
                Dim intClose As Integer = CloseParen(tokens, intOpen)
                Dim colArguments As List(Of Token) = TranslateFunctions(tokens.GetRange(intOpen + 1, intClose - intOpen - 1))
                colResult.Add(TranslateFunction(objToken.Value.ToUpperInvariant(), colArguments))
                i = intClose + 1
            Else
                colResult.Add(objToken)
                i += 1
            End If
        End While
        Return colResult
    End Function

    Private Shared Function TranslateFunction(ByVal name As String, ByVal arguments As List(Of Token)) As Token
        Select Case name
            Case "NOW"
                Return New Token(TokenKind.Raw, "datetime('now','localtime')")
            Case "CDATE"
                Dim colSig As List(Of Token) = arguments.FindAll(Function(t) t.Kind <> TokenKind.Space)
                If colSig.Count = 1 AndAlso colSig(0).Kind = TokenKind.Text Then
                    Dim datValue As DateTime
                    Dim strValue As String = Unquote(colSig(0).Value)
                    If DateTime.TryParse(strValue, CultureInfo.CurrentCulture, DateTimeStyles.NoCurrentDateDefault, datValue) OrElse
                       DateTime.TryParse(strValue, CultureInfo.InvariantCulture, DateTimeStyles.NoCurrentDateDefault, datValue) Then
                        Return New Token(TokenKind.Text, Quote(FormatDate(datValue)))
                    End If
                End If
                Return New Token(TokenKind.Raw, "datetime(" & Join(TranslateExpressions(arguments)) & ")")
            Case Else 'DATEPART
                Dim colParts As List(Of List(Of Token)) = SplitTopLevel(arguments, ",")
                Dim strInterval As String = Join(colParts(0)).Trim().Trim("'"c).ToLowerInvariant()
                Dim strFormat As String
                Select Case strInterval
                    Case "yyyy" : strFormat = "%Y"
                    Case "m" : strFormat = "%m"
                    Case "d" : strFormat = "%d"
                    Case "y" : strFormat = "%j"
                    Case "h" : strFormat = "%H"
                    Case "n" : strFormat = "%M"
                    Case "s" : strFormat = "%S"
                    Case "ww" : strFormat = "%W"
                    Case Else : strFormat = "%w"
                End Select
                Dim strPart As String = "CAST(strftime('" & strFormat & "'," & Join(TranslateExpressions(colParts(1))) & ") AS INTEGER)"
                If strInterval = "w" Then strPart = "(" & strPart & "+1)"
                If strInterval = "q" Then strPart = "((CAST(strftime('%m'," & Join(TranslateExpressions(colParts(1))) & ") AS INTEGER)+2)/3)"
                Return New Token(TokenKind.Raw, strPart)
        End Select
    End Function

    'a & b & c → (IFNULL(a,'') || IFNULL(b,'') || IFNULL(c,'')): Jet's & joins text and takes Null as "".
    Private Shared Function TranslateConcatenation(ByVal tokens As List(Of Token)) As List(Of Token)
        Dim colResult As New List(Of Token)
        Dim i As Integer = 0
        While i < tokens.Count
            Dim intEnd As Integer = If(tokens(i).Kind = TokenKind.Space, -1, OperandEnd(tokens, i))
            If intEnd > 0 Then
                Dim intAmp As Integer = NextSig(tokens, intEnd)
                If intAmp < tokens.Count AndAlso tokens(intAmp).IsSymbol("&") Then
                    Dim colOperands As New List(Of String) From {Operand(tokens, i, intEnd)}
                    Do While intAmp < tokens.Count AndAlso tokens(intAmp).IsSymbol("&")
                        Dim intStart As Integer = NextSig(tokens, intAmp + 1)
                        Dim intNextEnd As Integer = OperandEnd(tokens, intStart)
                        If intNextEnd < 0 Then Exit Do
                        colOperands.Add(Operand(tokens, intStart, intNextEnd))
                        intEnd = intNextEnd
                        intAmp = NextSig(tokens, intEnd)
                    Loop
                    colResult.Add(New Token(TokenKind.Raw, "(" & String.Join(" || ", colOperands) & ")"))
                    i = intEnd
                    Continue While
                End If
            End If
            colResult.Add(tokens(i))
            i += 1
        End While
        Return colResult
    End Function

    Private Shared Function Operand(ByVal tokens As List(Of Token), ByVal start As Integer, ByVal [end] As Integer) As String
        Return "IFNULL(" & Join(TranslateConcatenation(tokens.GetRange(start, [end] - start))) & ",'')"
    End Function

    'End (exclusive) of the operand of & that starts at index: primaries joined by arithmetic; -1 if none starts there.
    Private Shared Function OperandEnd(ByVal tokens As List(Of Token), ByVal index As Integer) As Integer
        Dim intEnd As Integer = PrimaryEnd(tokens, index)
        If intEnd < 0 Then Return -1
        Do
            Dim intOperator As Integer = NextSig(tokens, intEnd)
            If intOperator >= tokens.Count OrElse Not {"+", "-", "*", "/", "\", "^"}.Any(Function(s) tokens(intOperator).IsSymbol(s)) Then Exit Do
            Dim intNext As Integer = PrimaryEnd(tokens, NextSig(tokens, intOperator + 1))
            If intNext < 0 Then Exit Do
            intEnd = intNext
        Loop
        Return intEnd
    End Function

    Private Shared Function PrimaryEnd(ByVal tokens As List(Of Token), ByVal index As Integer) As Integer
        If index >= tokens.Count Then Return -1
        Dim objToken As Token = tokens(index)
        Select Case objToken.Kind
            Case TokenKind.Symbol
                If objToken.IsSymbol("(") Then Return CloseParen(tokens, index) + 1
                If objToken.IsSymbol("-") OrElse objToken.IsSymbol("+") Then Return PrimaryEnd(tokens, NextSig(tokens, index + 1))
                If objToken.IsSymbol("?") Then Return index + 1
                Return -1
            Case TokenKind.Text, TokenKind.Number, TokenKind.Raw
                Return index + 1
            Case TokenKind.Word, TokenKind.Bracketed
                If objToken.Kind = TokenKind.Word AndAlso Keywords.Contains(objToken.Value) Then Return -1
                Dim intEnd As Integer = index + 1
                Do While intEnd + 1 < tokens.Count AndAlso tokens(intEnd).IsSymbol(".") AndAlso tokens(intEnd + 1).IsName
                    intEnd += 2
                Loop
                Dim intOpen As Integer = NextSig(tokens, intEnd)
                If objToken.Kind = TokenKind.Word AndAlso intOpen < tokens.Count AndAlso tokens(intOpen).IsSymbol("(") Then intEnd = CloseParen(tokens, intOpen) + 1
                Return intEnd
        End Select
        Return -1
    End Function
#End Region
End Class
