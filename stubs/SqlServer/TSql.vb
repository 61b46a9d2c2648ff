' Stand-in for Microsoft SQL Server, used only to run BelteFen on Linux: turns the T-SQL idioms
' that the program sends into PostgreSQL, and spells result column names as the program expects.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Friend Class Statement
    ''' <summary>PostgreSQL text, with $1, $2, ... for the parameters.</summary>
    Public Sql As String
    ''' <summary>T-SQL parameter names (no @, lower case) standing for $1, $2, ...</summary>
    Public Params As New List(Of String)
    ''' <summary>EXEC of a procedure: the PostgreSQL function's integer result is its return status.</summary>
    Public IsProc As Boolean
    ''' <summary>The T-SQL statement with its string literals blanked, for column name spellings.</summary>
    Public Source As String
End Class

Friend Module TSql
    Private Const Opt As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
    Private ReadOnly LiteralRx As New Regex(ChrW(1) & "(\d+)" & ChrW(2))
    Private ReadOnly StatementStartRx As New Regex("\G[ \t\r\n]*(insert|update|delete|exec|execute|select)\b", RegexOptions.IgnoreCase)

    ''' <summary>Functions and operators that stand in for T-SQL behaviour (schema tsql, on the search path).</summary>
    Public Const CompatSql = "
CREATE SCHEMA IF NOT EXISTS tsql;
CREATE OR REPLACE FUNCTION tsql.num(t text) RETURNS numeric LANGUAGE sql IMMUTABLE AS
  $$ SELECT CASE WHEN t ~ '^\s*[-+]?([0-9]+[.]?[0-9]*|[.][0-9]+)\s*$' THEN trim(t)::numeric END $$;
CREATE OR REPLACE FUNCTION tsql.datediff(part text, a timestamp, b timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS
  $$ SELECT CASE WHEN lower(part) IN ('d', 'dd', 'day') THEN b::date - a::date END $$;
CREATE OR REPLACE FUNCTION tsql.concat(a text, b text) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT a || b $$;
"

    ''' <summary>Text is compared with a number as a number, as SQL Server converts the text side.</summary>
    Public Function CompatOperators() As String
        Dim sb As New StringBuilder(CompatSql)
        Dim ops As New StringBuilder()
        Dim names = {"eq", "ne", "lt", "gt", "le", "ge"}
        Dim symbols = {"=", "<>", "<", ">", "<=", ">="}
        For i = 0 To 5
            sb.AppendLine($"CREATE OR REPLACE FUNCTION tsql.tn_{names(i)}(a text, b numeric) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$ SELECT tsql.num(a) {symbols(i)} b $$;")
            sb.AppendLine($"CREATE OR REPLACE FUNCTION tsql.nt_{names(i)}(a numeric, b text) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$ SELECT a {symbols(i)} tsql.num(b) $$;")
            ops.AppendLine($"CREATE OPERATOR tsql.{symbols(i)} (LEFTARG = text, RIGHTARG = numeric, FUNCTION = tsql.tn_{names(i)});")
            ops.AppendLine($"CREATE OPERATOR tsql.{symbols(i)} (LEFTARG = numeric, RIGHTARG = text, FUNCTION = tsql.nt_{names(i)});")
        Next
        ops.AppendLine("CREATE OPERATOR tsql.+ (LEFTARG = text, RIGHTARG = text, FUNCTION = tsql.concat);")
        sb.AppendLine("DO $do$ BEGIN IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprnamespace = 'tsql'::regnamespace) THEN")
        sb.Append(ops)
        sb.AppendLine("END IF; END $do$;")
        Return sb.ToString()
    End Function

    ''' <summary>Splits a batch into statements and translates each; SET options and USE are dropped.</summary>
    Public Function Translate(batch As String) As List(Of Statement)
        Dim literals As New List(Of String)
        Dim code = Protect(batch, literals)
        Dim result As New List(Of Statement)
        For Each part In SplitStatements(code)
            Dim st = TranslateOne(part.Trim())
            If st Is Nothing Then Continue For
            st.Source = LiteralRx.Replace(part, "''")
            st.Sql = LiteralRx.Replace(st.Sql, Function(m) literals(Integer.Parse(m.Groups(1).Value)))
            result.Add(st)
        Next
        Return result
    End Function

    ''' <summary>Replaces string literals, quoted names and comments by numbered markers, so that
    ''' the rewrites below only see code. [name] becomes name; N'..' loses its N.</summary>
    Private Function Protect(s As String, literals As List(Of String)) As String
        Dim sb As New StringBuilder()
        Dim keep = Sub(text As String)
                       sb.Append(ChrW(1)).Append(literals.Count).Append(ChrW(2))
                       literals.Add(text)
                   End Sub
        Dim i = 0
        While i < s.Length
            Dim c = s(i)
            Dim j As Integer
            If c = "'"c OrElse c = """"c Then
                j = i + 1
                While j < s.Length
                    If s(j) = c Then
                        If j + 1 < s.Length AndAlso s(j + 1) = c Then
                            j += 2
                            Continue While
                        End If
                        Exit While
                    End If
                    j += 1
                End While
                If c = "'"c AndAlso sb.Length > 0 AndAlso Char.ToUpperInvariant(sb(sb.Length - 1)) = "N"c AndAlso
                        (sb.Length = 1 OrElse Not IsWord(sb(sb.Length - 2))) Then sb.Length -= 1
                j = Math.Min(j, s.Length - 1)
                keep(s.Substring(i, j - i + 1))
                i = j + 1
            ElseIf c = "["c Then
                j = s.IndexOf("]"c, i)
                If j < 0 Then j = s.Length
                Dim name = s.Substring(i + 1, j - i - 1)
                If Regex.IsMatch(name, "^\w+$") Then sb.Append(name) Else keep("""" & name.Replace("""", """""") & """")
                i = j + 1
            ElseIf c = "-"c AndAlso i + 1 < s.Length AndAlso s(i + 1) = "-"c Then
                j = s.IndexOf(ControlChars.Lf, i)
                If j < 0 Then j = s.Length
                keep(s.Substring(i, j - i))
                i = j
            ElseIf c = "/"c AndAlso i + 1 < s.Length AndAlso s(i + 1) = "*"c Then
                j = s.IndexOf("*/", i + 2, StringComparison.Ordinal)
                j = If(j < 0, s.Length, j + 2)
                keep(s.Substring(i, j - i))
                i = j
            Else
                sb.Append(c)
                i += 1
            End If
        End While
        Return sb.ToString()
    End Function

    Private Function IsWord(c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "$"c
    End Function

    ''' <summary>Splits at ';' and at a line break before INSERT, UPDATE, DELETE, EXEC or SELECT
    ''' (not the SELECT of INSERT ... SELECT or of a UNION), outside parentheses.</summary>
    Private Function SplitStatements(code As String) As List(Of String)
        Dim parts As New List(Of String)
        Dim depth = 0, start = 0
        For i = 0 To code.Length - 1
            Dim c = code(i)
            If c = "("c Then
                depth += 1
            ElseIf c = ")"c Then
                depth -= 1
            ElseIf c = ";"c AndAlso depth = 0 Then
                parts.Add(code.Substring(start, i - start))
                start = i + 1
            ElseIf (c = ControlChars.Lf OrElse c = ControlChars.Cr) AndAlso depth = 0 Then
                Dim m = StatementStartRx.Match(code, i + 1)
                If Not m.Success Then Continue For
                Dim current = code.Substring(start, i - start).Trim()
                If current = "" Then Continue For
                If m.Groups(1).Value.Equals("select", StringComparison.OrdinalIgnoreCase) AndAlso
                    (Regex.IsMatch(current, "^insert\b(?!.*\bvalues\b)", Opt) OrElse Regex.IsMatch(current, "\b(union|all|except|intersect)$", Opt)) Then Continue For
                parts.Add(code.Substring(start, i - start))
                start = i + 1
            End If
        Next
        parts.Add(code.Substring(start))
        Return parts.Where(Function(p) p.Trim() <> "").ToList()
    End Function

    Private Function TranslateOne(s As String) As Statement
        If Regex.IsMatch(s, "^(set\s+\w+\s+(on|off|-?\d+)|use\s+\w+)$", Opt) Then Return Nothing
        Dim st As New Statement()
        ' EXEC dbo.proc @a=@b, @c=5  ->  SELECT dbo.proc(a => @b, c => 5)
        Dim m = Regex.Match(s, "^exec(?:ute)?\s+([\w.]+)\s*(.*)$", Opt)
        If m.Success Then
            st.IsProc = True
            Dim args As New List(Of String)
            For Each a In SplitTopLevel(m.Groups(2).Value)
                a = Regex.Replace(a.Trim(), "\s+out(put)?$", "", Opt)
                If a = "" Then Continue For
                Dim named = Regex.Match(a, "^@(\w+)\s*=\s*(.+)$", Opt)
                args.Add(If(named.Success, named.Groups(1).Value & " => " & named.Groups(2).Value, a))
            Next
            s = "SELECT " & m.Groups(1).Value & "(" & String.Join(", ", args) & ")"
        End If
        s = Regex.Replace(s, "\bisnull\s*\(", "coalesce(", Opt)
        s = Regex.Replace(s, "\bgetdate\s*\(\s*\)", "localtimestamp", Opt)
        s = Regex.Replace(s, "@@identity\b|\bscope_identity\s*\(\s*\)", "lastval()", Opt)
        s = Regex.Replace(s, "\bdatediff\s*\(\s*(\w+)\s*,", "datediff('$1',", Opt)
        s = RewriteConvert(s)
        ' SELECT TOP n ...  ->  SELECT ... LIMIT n; TOP n PERCENT is dropped
        Dim top = Regex.Match(s, "^(select\s+(?:distinct\s+)?)top\s*\(?\s*(\d+)\s*\)?(\s+percent)?\s", Opt)
        If top.Success Then
            s = top.Groups(1).Value & s.Substring(top.Length)
            If Not top.Groups(3).Success Then s &= vbLf & "LIMIT " & top.Groups(2).Value
        End If
        If Regex.IsMatch(s, "^update\b", Opt) Then s = UnqualifySet(s)
        s = Regex.Replace(s, "@(\w+)", Function(p)
                                           Dim name = p.Groups(1).Value.ToLowerInvariant()
                                           If Not st.Params.Contains(name) Then st.Params.Add(name)
                                           Return "$" & (st.Params.IndexOf(name) + 1)
                                       End Function)
        st.Sql = s
        Return st
    End Function

    ''' <summary>CONVERT(type, expr[, style])  ->  CAST(expr AS type)</summary>
    Private Function RewriteConvert(s As String) As String
        Dim rx As New Regex("\bconvert\s*\(\s*(\w+(?:\s*\([\d\s,]*\))?)\s*,", Opt)
        Do
            Dim m = rx.Match(s)
            If Not m.Success Then Return s
            Dim close = FindClose(s, m.Index + m.Length)
            Dim expr = SplitTopLevel(s.Substring(m.Index + m.Length, close - m.Index - m.Length))(0)
            Dim type = m.Groups(1).Value.ToLowerInvariant()
            type = Regex.Replace(type, "^n?varchar\s*\(\s*max\s*\)$|^n?text$", "text")
            type = Regex.Replace(type, "^nvarchar", "varchar")
            type = Regex.Replace(type, "^nchar", "char")
            type = Regex.Replace(type, "^(small)?datetime$", "timestamp")
            type = Regex.Replace(type, "^(bit|tinyint)$", "smallint")
            type = Regex.Replace(type, "^(small)?money$", "numeric(19,4)")
            s = s.Substring(0, m.Index) & "CAST(" & expr & " AS " & type & ")" & s.Substring(close + 1)
        Loop
    End Function

    ''' <summary>Index of the ')' closing the parenthesis open at start.</summary>
    Private Function FindClose(s As String, start As Integer) As Integer
        Dim depth = 1
        For i = start To s.Length - 1
            If s(i) = "("c Then depth += 1
            If s(i) = ")"c Then depth -= 1
            If depth = 0 Then Return i
        Next
        Return s.Length - 1
    End Function

    Private Function SplitTopLevel(s As String) As List(Of String)
        Dim parts As New List(Of String)
        Dim depth = 0, start = 0
        For i = 0 To s.Length - 1
            If s(i) = "("c Then depth += 1
            If s(i) = ")"c Then depth -= 1
            If s(i) = ","c AndAlso depth = 0 Then
                parts.Add(s.Substring(start, i - start))
                start = i + 1
            End If
        Next
        parts.Add(s.Substring(start))
        Return parts
    End Function

    ''' <summary>PostgreSQL takes no table name on the columns of UPDATE ... SET:
    ''' SET dbo.T.a=1  ->  SET a=1 (up to the WHERE or FROM at the top level).</summary>
    Private Function UnqualifySet(s As String) As String
        Dim setAt = Regex.Match(s, "\bset\b", Opt)
        If Not setAt.Success Then Return s
        Dim depth = 0
        Dim finish = s.Length
        For i = setAt.Index To s.Length - 1
            If s(i) = "("c Then depth += 1
            If s(i) = ")"c Then depth -= 1
            If depth = 0 AndAlso (i = 0 OrElse Not IsWord(s(i - 1))) AndAlso Regex.IsMatch(s.Substring(i), "^(where|from)\b", RegexOptions.IgnoreCase) Then
                finish = i
                Exit For
            End If
        Next
        Dim setPart = Regex.Replace(s.Substring(setAt.Index, finish - setAt.Index), "\b(?:\w+\.)+(\w+)(\s*=)", "$1$2")
        Return s.Substring(0, setAt.Index) & setPart & s.Substring(finish)
    End Function
End Module

''' <summary>PostgreSQL folds unquoted names to lower case; the program reads columns by the
''' spelling it wrote in the query, or else the one in database/schema.sql.</summary>
Friend Module Names
    Private ReadOnly schemaSpelling As New Dictionary(Of String, String)

    Public Sub Load(path As String)
        If String.IsNullOrEmpty(path) OrElse Not File.Exists(path) Then Return
        ' The first spelling outside comments and string literals wins.
        Dim text = Regex.Replace(File.ReadAllText(path), "--[^\n]*|/\*.*?\*/|'(?:[^']|'')*'", " ", RegexOptions.Singleline)
        For Each m As Match In Regex.Matches(text, "[A-Za-z_][A-Za-z0-9_]*")
            schemaSpelling.TryAdd(m.Value.ToLowerInvariant(), m.Value)
        Next
    End Sub

    Public Function Spell(pgName As String, source As String) As String
        If pgName = "?column?" Then Return ""
        If pgName <> pgName.ToLowerInvariant() Then Return pgName
        Dim m = Regex.Match(source, "(?<![\w@$])" & Regex.Escape(pgName) & "(?!\w)", RegexOptions.IgnoreCase)
        If m.Success Then Return m.Value
        Dim known As String = Nothing
        Return If(schemaSpelling.TryGetValue(pgName, known), known, pgName)
    End Function
End Module
