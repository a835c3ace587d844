' Stands in for the Jet 4 SQL dialect behind System.Data.OleDb: carries the Jet SQL the program
' sends over to SQLite, by rule, where SQLite reads it differently:
' - ? and @name markers bind by position (a @name used twice takes one value);
' - @@IDENTITY is the last autonumber on the connection: last_insert_rowid();
' - + between operands one of which is a quoted literal joins text: ||;
' - a select-list alias used by a later expression of the same select list stands for its expression;
' - a select-list column a.b is named b.
' [Bracketed names], True/False and nested INNER JOINs SQLite reads as Jet does.
Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql

        Public Shared Function ToSqlite(sql As String, ByRef markers As Integer) As String
            Dim t As List(Of String) = Tokens(sql)
            Dim named As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            markers = 0
            For i As Integer = 0 To t.Count - 1
                If t(i).ToUpperInvariant() = "@@IDENTITY" Then
                    t(i) = "last_insert_rowid()"
                ElseIf t(i) = "?" Then
                    t(i) = "@p" & markers
                    markers += 1
                ElseIf t(i).StartsWith("@") Then
                    If Not named.ContainsKey(t(i)) Then
                        named(t(i)) = markers
                        markers += 1
                    End If
                    t(i) = "@p" & named(t(i))
                End If
            Next
            Dim s As List(Of Integer) = Significant(t)
            JoinText(t, s)
            Aliases(t, s)
            Return String.Concat(t)
        End Function

        ' Words (names, numbers, markers, a.b), 'literals', [names], blanks and single characters.
        Private Shared Function Tokens(sql As String) As List(Of String)
            Dim t As New List(Of String)
            Dim i As Integer = 0
            While i < sql.Length
                Dim j As Integer = i + 1
                If sql(i) = "'"c Then
                    While j < sql.Length
                        j += 1
                        If sql(j - 1) = "'"c Then
                            If j < sql.Length AndAlso sql(j) = "'"c Then j += 1 Else Exit While
                        End If
                    End While
                ElseIf sql(i) = "["c Then
                    j = sql.IndexOf("]"c, i) + 1
                ElseIf Char.IsWhiteSpace(sql(i)) Then
                    While j < sql.Length AndAlso Char.IsWhiteSpace(sql(j))
                        j += 1
                    End While
                ElseIf IsWord(sql(i)) Then
                    While j < sql.Length AndAlso IsWord(sql(j))
                        j += 1
                    End While
                End If
                t.Add(sql.Substring(i, j - i))
                i = j
            End While
            Return t
        End Function

        Private Shared Function IsWord(c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "."c OrElse c = "@"c
        End Function

        Private Shared Function Significant(t As List(Of String)) As List(Of Integer)
            Dim s As New List(Of Integer)
            For i As Integer = 0 To t.Count - 1
                If t(i).Trim() <> "" Then s.Add(i)
            Next
            Return s
        End Function

        ' A run a + b + c ... that holds a quoted literal joins text.
        Private Shared Sub JoinText(t As List(Of String), s As List(Of Integer))
            Dim k As Integer = 1
            While k < s.Count - 1
                If t(s(k)) = "+" Then
                    Dim last As Integer = k
                    While last + 2 < s.Count - 1 AndAlso t(s(last + 2)) = "+"
                        last += 2
                    End While
                    Dim text As Boolean = False
                    For m As Integer = k - 1 To last + 1 Step 2
                        If t(s(m)).StartsWith("'") Then text = True
                    Next
                    If text Then
                        For m As Integer = k To last Step 2
                            t(s(m)) = "||"
                        Next
                    End If
                    k = last + 2
                Else
                    k += 1
                End If
            End While
        End Sub

        ' In each select list, a later item's bare name that matches an earlier "expression AS name"
        ' becomes (expression).
        Private Shared Sub Aliases(t As List(Of String), s As List(Of Integer))
            For k As Integer = 0 To s.Count - 1
                If t(s(k)).ToUpperInvariant() <> "SELECT" Then Continue For
                Dim names As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                Dim depth As Integer = 0
                Dim first As Integer = k + 1
                For m As Integer = k + 1 To s.Count - 1
                    Dim w As String = t(s(m))
                    If w = "(" Then depth += 1
                    If w = ")" Then depth -= 1
                    If depth < 0 Then Exit For
                    If depth = 0 AndAlso (w = "," OrElse w.ToUpperInvariant() = "FROM") Then
                        If m - first >= 3 AndAlso t(s(m - 2)).ToUpperInvariant() = "AS" Then
                            names(Unbracket(t(s(m - 1)))) = "(" & String.Concat(t.GetRange(s(first), s(m - 3) - s(first) + 1)) & ")"
                        ElseIf m - first <= 2 AndAlso t(s(m - 1)).StartsWith(".") OrElse m - first = 1 AndAlso Char.IsLetter(t(s(first))(0)) AndAlso t(s(first)).Contains(".") Then
                            ' Jet names a column a.b by b; SQLite may not, through nested joins (b:1).
                            Dim b As String = t(s(m - 1))
                            t(s(m - 1)) = b & " AS [" & Unbracket(b.Substring(b.LastIndexOf("."c) + 1)) & "]"
                        End If
                        If w = "," Then first = m + 1 Else Exit For
                    ElseIf names.ContainsKey(Unbracket(w)) AndAlso Not w.Contains(".") _
                        AndAlso t(s(m - 1)).ToUpperInvariant() <> "AS" AndAlso Not t(s(m - 1)).EndsWith(".") _
                        AndAlso Not (m + 1 < s.Count AndAlso t(s(m + 1)).StartsWith(".")) Then
                        t(s(m)) = names(Unbracket(w))
                    End If
                Next
            Next
        End Sub

        Private Shared Function Unbracket(w As String) As String
            If w.StartsWith("[") AndAlso w.EndsWith("]") Then Return w.Substring(1, w.Length - 2)
            Return w
        End Function

    End Class

End Namespace
