' Stand-in for SQL Server's bcp utility, for running dpcins where no SQL Server is to be had.
' It does what impdb asks of bcp: <table> in <data file> -f <format file> -T [-e <error file>].
' The format file is bcp's non-XML one. A table stands in a folder: each row copied is appended
' to <table>.txt in the folder named by BCP_DB (the current folder when it is unset), its values
' tab-separated in server column order. A record that does not fit is reported on standard error
' and not copied.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Module bcp

    Function Main(ByVal args() As String) As Integer
        Dim table As String = args(0)
        Dim data As String = winpath(args(2))
        Dim fmt As String = "", errfile As String = "", text As String
        Dim lines(), records(), rec As String
        Dim i, pos, at, copied As Integer

        For i = 3 To args.Length - 1
            Select Case args(i)
                Case "-f"
                    fmt = winpath(args(i + 1))
                Case "-e"
                    errfile = winpath(args(i + 1))
            End Select
        Next

        Console.WriteLine("Starting copy...")
        Try
            lines = File.ReadAllLines(fmt, Encoding.Default)
            text = File.ReadAllText(data, Encoding.Default)
        Catch ex As Exception
            Console.WriteLine("Error: " & ex.Message)
            Return 1
        End Try

        ' 2行目が項目数、3行目から1行1項目:
        ' 順序 型 プレフィックス長 データ長 "区切り" 列順序 列名 照合順序
        Dim count As Integer = CInt(lines(1).Trim())
        Dim term(count - 1) As String
        Dim column(count - 1) As Integer
        For i = 0 To count - 1
            Dim m As Match = Regex.Match(lines(i + 2), "^\s*\d+\s+\S+\s+\d+\s+\d+\s+""((?:[^""\\]|\\.)*)""\s+(\d+)")
            term(i) = Regex.Unescape(m.Groups(1).Value)
            column(i) = CInt(m.Groups(2).Value)
        Next

        Dim errs As StreamWriter = Nothing
        If errfile <> "" Then
            errs = New StreamWriter(errfile, False, Encoding.Default)
        End If
        Dim db As String = Environment.GetEnvironmentVariable("BCP_DB")
        If db = "" Then
            db = Directory.GetCurrentDirectory()
        End If
        Dim tbl As New StreamWriter(Path.Combine(db, table & ".txt"), True, Encoding.Default)

        ' 最後の項目の区切りがレコードの区切り
        records = text.Split(New String() {term(count - 1)}, StringSplitOptions.None)
        For r As Integer = 0 To records.Length - 1
            rec = records(r)
            If r = records.Length - 1 And rec = "" Then
                Exit For
            End If
            Dim values(count - 1) As String
            pos = 0
            For i = 0 To count - 2
                at = rec.IndexOf(term(i), pos, StringComparison.Ordinal)
                If at < 0 Then
                    Exit For
                End If
                values(i) = rec.Substring(pos, at - pos)
                pos = at + term(i).Length
            Next
            If i < count - 1 Then
                Console.Error.WriteLine("Error: row " & (r + 1) & ", column " & (i + 1) & ": terminator not found")
                If Not errs Is Nothing Then
                    errs.Write(rec & term(count - 1))
                End If
                Continue For
            End If
            values(count - 1) = rec.Substring(pos)

            Dim row As New SortedList(Of Integer, String)
            For i = 0 To count - 1
                If column(i) > 0 Then
                    row(column(i)) = values(i)
                End If
            Next
            tbl.WriteLine(String.Join(vbTab, row.Values))
            copied = copied + 1
        Next
        tbl.Dispose()
        If Not errs Is Nothing Then
            errs.Dispose()
        End If

        Console.WriteLine(copied & " rows copied.")
        Return 0
    End Function

    ' Windows のパス区切り "\" をこの機械の区切りに
    Private Function winpath(ByVal name As String) As String
        Return name.Replace("\", Path.DirectorySeparatorChar)
    End Function

End Module
