' Stand-in for the Oracle server the program's SQL was written for (listed in the README,
' "Layout"). The database is an SQLite file; two things make the program's Oracle SQL run there:
' - NVL(a, b), registered as an SQLite function (clsNVL below);
' - fncSQL_ToSqlite, run before each of the program's statements, which turns the old outer join
'   "X.COL(+) = expr" into "LEFT JOIN <X's table> X ON X.COL = expr". Nothing else is changed.

Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace clsCommDB

    ''' <summary>
    ''' NVL(a, b)：a が NULL なら b、そうでなければ a。
    ''' </summary>
    <SqliteFunction(Name:="NVL", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class clsNVL
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            ' Only SQL NULL counts as empty here. SQLite keeps '' apart from NULL, so NVL('', b)
            ' gives '', while Oracle treats '' as NULL and would give b.
            If args(0) Is Nothing OrElse IsDBNull(args(0)) Then Return args(1)
            Return args(0)
        End Function

    End Class

    Partial Public Class mclsCommDB

        Private Shared ReadOnly mregWord As New Regex("[\w$#]+")
        Private Shared ReadOnly mregOuter As New Regex("\s*\(\s*\+\s*\)")
        Private Shared ReadOnly mregOuterCol As New Regex("([\w$#]+)\s*\.\s*[\w$#]+\s*\(\s*\+\s*\)")

        ''' <summary>
        ''' Oracle の外部結合 "X.COL(+) = expr" を SQLite の LEFT JOIN に書き換える。
        ''' (+) の付いた別名ごとに、その表を FROM の並びから外し、並びの後に
        ''' "LEFT JOIN 表 別名 ON 条件 AND ..." を置き、その条件を WHERE から外す。
        ''' (+) が無い文、読み解けない文（WHERE の最上位に OR がある等）はそのまま返す。
        ''' </summary>
        Public Shared Function fncSQL_ToSqlite(ByVal strSQL As String) As String

            If strSQL Is Nothing Then Return strSQL

            Dim intLevel() As Integer = fncSQL_Level(strSQL)
            If Not fncOuterMark(strSQL, intLevel, 0, strSQL.Length) Then Return strSQL

            ' Words outside literals and brackets: the clause keywords and AND / BETWEEN / OR.
            Dim lstWord As New List(Of Match)
            For Each mtc As Match In mregWord.Matches(strSQL)
                If intLevel(mtc.Index) = 0 Then lstWord.Add(mtc)
            Next

            Dim intFrom As Integer = fncWordIndex(lstWord, 0, "FROM")
            If intFrom < 0 Then Return strSQL
            Dim intWhere As Integer = fncWordIndex(lstWord, intFrom + 1, "WHERE")
            If intWhere < 0 Then Return strSQL
            Dim intEnd As Integer = fncWordIndex(lstWord, intWhere + 1, "ORDER", "GROUP", "HAVING", "UNION", "MINUS", "INTERSECT")

            Dim posFrom As Integer = lstWord(intFrom).Index
            Dim posWhere As Integer = lstWord(intWhere).Index
            Dim posEnd As Integer = If(intEnd < 0, strSQL.Length, lstWord(intEnd).Index)

            ' FROM の並び（最上位のカンマで区切る）
            Dim lstTable As New List(Of String)
            Dim posStart As Integer = posFrom + 4
            Dim i As Integer
            For i = posStart To posWhere - 1
                If strSQL(i) = ","c AndAlso intLevel(i) = 0 Then
                    lstTable.Add(strSQL.Substring(posStart, i - posStart).Trim)
                    posStart = i + 1
                End If
            Next
            lstTable.Add(strSQL.Substring(posStart, posWhere - posStart).Trim)

            ' WHERE の条件（最上位の AND で区切る。BETWEEN の AND は区切りではない）
            Dim lstCond As New List(Of String)
            Dim lstOuter As New List(Of Boolean)
            Dim blnBetween As Boolean = False
            posStart = posWhere + 5
            For i = intWhere + 1 To If(intEnd < 0, lstWord.Count, intEnd) - 1
                Select Case lstWord(i).Value.ToUpperInvariant
                    Case "OR"
                        ' Any OR at the top level of WHERE leaves the statement as written, so its
                        ' (+) reaches SQLite, which has no such operator and fails the statement.
                        ' Oracle rejects (+) only inside an operand of the OR itself.
                        Return strSQL
                    Case "BETWEEN"
                        blnBetween = True
                    Case "AND"
                        If blnBetween Then
                            blnBetween = False
                        Else
                            Call psbCondAdd(strSQL, intLevel, posStart, lstWord(i).Index, lstCond, lstOuter)
                            posStart = lstWord(i).Index + 3
                        End If
                End Select
            Next
            Call psbCondAdd(strSQL, intLevel, posStart, posEnd, lstCond, lstOuter)

            ' 別名ごとの結合条件（別名が最初に出た順）
            Dim lstAlias As New List(Of String)
            Dim dicJoin As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
            Dim lstRest As New List(Of String)
            For i = 0 To lstCond.Count - 1
                If lstOuter(i) Then
                    Dim mtc As Match = mregOuterCol.Match(lstCond(i))
                    If Not mtc.Success Then Return strSQL
                    Dim strAlias As String = mtc.Groups(1).Value
                    If Not dicJoin.ContainsKey(strAlias) Then
                        dicJoin.Add(strAlias, New List(Of String))
                        lstAlias.Add(strAlias)
                    End If
                    dicJoin(strAlias).Add(mregOuter.Replace(lstCond(i), ""))
                Else
                    lstRest.Add(lstCond(i))
                End If
            Next

            Dim sbSQL As New StringBuilder
            Dim lstJoin As New List(Of String)
            For Each strAlias As String In lstAlias
                Dim intTable As Integer = lstTable.FindIndex(Function(strTable) String.Equals(fncLastWord(strTable), strAlias, StringComparison.OrdinalIgnoreCase))
                If intTable < 0 Then Return strSQL
                lstJoin.Add("  LEFT JOIN " & lstTable(intTable) & " ON " & String.Join(" AND ", dicJoin(strAlias)))
                lstTable.RemoveAt(intTable)
            Next

            sbSQL.Append(strSQL.Substring(0, posFrom))
            sbSQL.Append("FROM " & String.Join(", ", lstTable) & vbCrLf)
            For Each strJoin As String In lstJoin
                sbSQL.Append(strJoin & vbCrLf)
            Next
            If lstRest.Count > 0 Then
                sbSQL.Append("  WHERE " & String.Join(vbCrLf & "    AND ", lstRest) & vbCrLf)
            End If
            sbSQL.Append(strSQL.Substring(posEnd))

            Return sbSQL.ToString

        End Function

        ''' <summary>
        ''' 文字ごとの括弧の深さ。引用符（'...' と "..."）の中は -1。
        ''' </summary>
        Private Shared Function fncSQL_Level(ByVal strSQL As String) As Integer()

            Dim intLevel(strSQL.Length) As Integer
            Dim intDepth As Integer = 0
            Dim chrQuote As Char = Nothing
            Dim i As Integer

            For i = 0 To strSQL.Length - 1
                Dim chr As Char = strSQL(i)
                If chrQuote <> Nothing Then
                    intLevel(i) = -1
                    If chr = chrQuote Then chrQuote = Nothing
                ElseIf chr = "'"c OrElse chr = """"c Then
                    intLevel(i) = -1
                    chrQuote = chr
                ElseIf chr = "("c Then
                    intLevel(i) = intDepth
                    intDepth += 1
                ElseIf chr = ")"c Then
                    intDepth -= 1
                    intLevel(i) = intDepth
                Else
                    intLevel(i) = intDepth
                End If
            Next
            intLevel(strSQL.Length) = intDepth

            Return intLevel

        End Function

        ''' <summary>
        ''' posFrom から posTo の間に、引用符の外の (+) があるか。
        ''' </summary>
        Private Shared Function fncOuterMark(ByVal strSQL As String, ByVal intLevel() As Integer, ByVal posFrom As Integer, ByVal posTo As Integer) As Boolean

            For Each mtc As Match In mregOuter.Matches(strSQL.Substring(0, posTo), posFrom)
                If intLevel(mtc.Index + mtc.Length - 1) >= 0 Then Return True
            Next
            Return False

        End Function

        Private Shared Function fncWordIndex(ByVal lstWord As List(Of Match), ByVal intStart As Integer, ByVal ParamArray strWord() As String) As Integer

            Dim i As Integer
            For i = intStart To lstWord.Count - 1
                If Array.IndexOf(strWord, lstWord(i).Value.ToUpperInvariant) >= 0 Then Return i
            Next
            Return -1

        End Function

        Private Shared Sub psbCondAdd(ByVal strSQL As String, ByVal intLevel() As Integer, ByVal posFrom As Integer, ByVal posTo As Integer,
                                      ByVal lstCond As List(Of String), ByVal lstOuter As List(Of Boolean))

            Dim strCond As String = strSQL.Substring(posFrom, posTo - posFrom).Trim
            lstCond.Add(strCond)
            lstOuter.Add(fncOuterMark(strSQL, intLevel, posFrom, posTo))

        End Sub

        Private Shared Function fncLastWord(ByVal strText As String) As String

            Dim mtcs As MatchCollection = mregWord.Matches(strText)
            If mtcs.Count = 0 Then Return ""
            Return mtcs(mtcs.Count - 1).Value

        End Function

    End Class

End Namespace
