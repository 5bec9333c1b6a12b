' STAND-IN part: makes SQLite run the Access (Jet) SQL that Trader sends, unchanged in the code.
' #MM/dd/yyyy# literals and date parameters become 'yyyy-MM-dd' text (with the time only when there
' is one), so =, >= and <= compare as Access does; "double quoted" literals become 'single quoted';
' + beside a text literal joins text; Format, First, Last and cstr are SQLite functions here.
' Yes/No values are stored as -1/0; 'yyyy-MM-dd' text comes back as a Date.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Module AccessSql
        Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
        Private ReadOnly IsoDate As New Regex("^\d{4}-\d{2}-\d{2}( \d{2}:\d{2}:\d{2})?$")
        Private ReadOnly DateText As New Regex("^\s*\d{1,4}[-/.]\d{1,2}[-/.]\d{1,4}(\s+\d{1,2}:\d{2}(:\d{2})?(\s*[AaPp][Mm])?)?\s*$")
        Private registered As Boolean

        Sub Register()
            If registered Then Return
            For Each t As Type In {GetType(FormatFunction), GetType(FirstFunction), GetType(LastFunction), GetType(CStrFunction)}
                SqliteFunction.RegisterFunction(t)
            Next
            registered = True
        End Sub

        Sub Run(ByVal conn As SqliteConnection, ByVal sql As String)
            Using cmd As New SqliteCommand(sql, conn)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Function Iso(ByVal d As DateTime) As String
            Return d.ToString(If(d.TimeOfDay = TimeSpan.Zero, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"), Inv)
        End Function

        Function Translate(ByVal sql As String) As String
            Dim out As New StringBuilder()
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                If c = "'"c OrElse c = """"c Then
                    Dim body As New StringBuilder()
                    i += 1
                    While i < sql.Length
                        If sql(i) = c Then
                            If i + 1 < sql.Length AndAlso sql(i + 1) = c Then
                                i += 1
                            Else
                                Exit While
                            End If
                        End If
                        body.Append(sql(i))
                        i += 1
                    End While
                    out.Append("'").Append(body.ToString().Replace("'", "''")).Append("'")
                ElseIf c = "#"c AndAlso sql.IndexOf("#"c, i + 1) > i Then
                    Dim lit As String = sql.Substring(i + 1, sql.IndexOf("#"c, i + 1) - i - 1)
                    out.Append("'").Append(Iso(DateTime.Parse(lit, Inv))).Append("'")
                    i += lit.Length + 1
                ElseIf c = "+"c AndAlso (out.ToString().TrimEnd().EndsWith("'") OrElse "'""".Contains(sql.Substring(i + 1).TrimStart().PadRight(1).Chars(0))) Then
                    out.Append("||")
                Else
                    out.Append(c)
                End If
                i += 1
            End While
            Return out.ToString()
        End Function

        Function ParamValue(ByVal v As Object) As Object
            If TypeOf v Is DateTime Then Return Iso(CDate(v))
            If TypeOf v Is Boolean Then Return If(CBool(v), -1, 0)
            Dim s As String = TryCast(v, String)
            Dim d As DateTime
            If s IsNot Nothing AndAlso DateText.IsMatch(s) Then
                If DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, d) OrElse DateTime.TryParse(s, Inv, DateTimeStyles.None, d) Then Return Iso(d)
            End If
            Return v
        End Function

        Function Value(ByVal r As SqliteDataReader, ByVal i As Integer) As Object
            Dim v As Object
            Try
                v = r.GetValue(i)
            Catch ex As FormatException
                v = r.GetString(i)
            End Try
            If TypeOf v Is String AndAlso IsoDate.IsMatch(CStr(v)) Then Return DateTime.Parse(CStr(v), Inv)
            Return v
        End Function

        Function DeclaredType(ByVal r As SqliteDataReader, ByVal i As Integer) As Type
            Try
                Return r.GetFieldType(i)
            Catch ex As Exception
                Return GetType(String)
            End Try
        End Function
    End Module

    ' Access's Format(value, "dd/MM/yyyy") on a date, or a number format on a number.
    <SqliteFunction(Name:="format", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FormatFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If args(0) Is Nothing OrElse args(0) Is DBNull.Value Then Return DBNull.Value
            Dim d As DateTime
            ' The pattern is read as a .NET format, so "dd/MM/yyyy" gives what Access gives. A
            ' lower-case "mm", which Access takes as the month, gives minutes here.
            If TypeOf args(0) Is String AndAlso DateTime.TryParse(CStr(args(0)), CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                Return d.ToString(CStr(args(1)), CultureInfo.InvariantCulture)
            End If
            If IsNumeric(args(0)) Then Return Format(CDbl(args(0)), CStr(args(1)))
            Return args(0).ToString()
        End Function
    End Class

    <SqliteFunction(Name:="first", Arguments:=1, FuncType:=FunctionType.Aggregate)>
    Friend Class FirstFunction
        Inherits SqliteFunction
        Public Overrides Sub [Step](ByVal args() As Object, ByVal stepNumber As Integer, ByRef contextData As Object)
            If contextData Is Nothing Then contextData = New Object() {args(0)}
        End Sub
        Public Overrides Function Final(ByVal contextData As Object) As Object
            Return If(contextData Is Nothing, DBNull.Value, DirectCast(contextData, Object())(0))
        End Function
    End Class

    <SqliteFunction(Name:="last", Arguments:=1, FuncType:=FunctionType.Aggregate)>
    Friend Class LastFunction
        Inherits FirstFunction
        Public Overrides Sub [Step](ByVal args() As Object, ByVal stepNumber As Integer, ByRef contextData As Object)
            contextData = New Object() {args(0)}
        End Sub
    End Class

    <SqliteFunction(Name:="cstr", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class CStrFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If args(0) Is Nothing OrElse args(0) Is DBNull.Value Then Return DBNull.Value
            ' Converts with the invariant culture, where Access's CStr follows the system locale,
            ' for example a decimal comma.
            Return Convert.ToString(args(0), CultureInfo.InvariantCulture)
        End Function
    End Class

End Namespace
