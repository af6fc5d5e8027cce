' Loads tab-separated definition files into one row table per data kind (E, F, FF1, FF4, DPC, D)
' and returns rows by index. Each kind must be loaded through init before get_cmd can return its
' rows. Each load resets that kind's count and overwrites rows from index 0, growing the array one
' slot at a time when needed. The count properties and stp_cnt report how many rows the last load
' stored, and Form1 reloads every kind after saving its settings.
Imports System.IO
Imports System.Text
''' <summary>
''' Keeps one definition table per data kind; each row is a tab-split line. VB bounds are inclusive,
''' so capacities start at 31, 31, 201, 31, 11 and 41 rows, and grow when a file has more.
''' </summary>
Public Class setupfile
    Dim Efile(30)(), Ffile(30)(), FF1file(200)(), FF4file(30)(), DPCfile(10)(), Dfile(40)() As String
    ''' <summary>
    ''' Each count holds the rows stored by the latest load of that kind. The arrays never shrink,
    ''' so slots at or beyond a count may hold Nothing or rows left from an earlier, longer file.
    ''' </summary>
    Dim Ecnt, Fcnt, FF1cnt, FF4cnt, DPCcnt, Dcnt As Integer

    ''' <summary>
    ''' The setters of these count properties discard the value, so the counts change only inside
    ''' tblmake.
    ''' </summary>
    Public Property E_cnt() As Integer
        Get
            E_cnt = Ecnt
        End Get
        Set(ByVal Value As Integer)
        End Set
    End Property


    Public Property F_cnt() As Integer
        Get
            F_cnt = Fcnt
        End Get
        Set(ByVal Value As Integer)
        End Set
    End Property
    Public Property FF1_cnt() As Integer
        Get
            FF1_cnt = FF1cnt
        End Get
        Set(ByVal Value As Integer)
        End Set
    End Property
    Public Property FF4_cnt() As Integer
        Get
            FF4_cnt = FF4cnt
        End Get
        Set(ByVal Value As Integer)
        End Set
    End Property
    Public Property DPC_cnt() As Integer
        Get
            DPC_cnt = DPCcnt
        End Get
        Set(ByVal Value As Integer)
        End Set
    End Property
    Public Property D_cnt() As Integer
        Get
            D_cnt = Dcnt
        End Get
        Set(ByVal Value As Integer)
        End Set
    End Property
    ''' <summary>
    ''' Unknown item names return 0 rather than raising an error.
    ''' </summary>
    Public Property stp_cnt(ByVal item As String) As Integer
        Get
            Select Case (item)
                Case "E"
                    Return Ecnt
                Case "F"
                    Return Fcnt
                Case "FF1"
                    Return FF1cnt
                Case "FF4"
                    Return FF4cnt
                Case "DPC"
                    Return DPCcnt
                Case "D"
                    Return Dcnt
            End Select
            Return 0
        End Get
        Set(ByVal Value As Integer)
        End Set
    End Property
    Public Sub init(ByVal item As String, ByVal filename As String)
        tblmake(item, filename)
    End Sub

    Private Sub tblmake(ByVal item As String, ByVal filename As String)
        Dim line As String
        Dim st(), head As String
        Dim i As Integer
        ' A missing file returns before the count is reset, so the table loaded earlier for that
        ' kind stays in place.
        If Not (File.Exists(filename)) Then
            MessageBox.Show("ｉｎｉファイル無し" & vbCrLf & filename & "確認してください")
            Return
        End If
        ' Encoding.Default reads the file in the system ANSI code page.
        Dim sr As New StreamReader(filename, Encoding.Default)
        Try
            i = 0
            Select Case (item)
                Case "E"
                    Ecnt = 0
                Case "F"
                    Fcnt = 0
                Case "FF1"
                    FF1cnt = 0
                Case "FF4"
                    FF4cnt = 0
                Case "DPC"
                    DPCcnt = 0
                Case "D"
                    Dcnt = 0
            End Select
            line = sr.ReadLine
            ' At end of file ReadLine returns Nothing, which VB compares equal to "". Reading
            ' therefore stops at end of file or at the first blank line, and any lines after a
            ' blank line are ignored.
            Do While line <> ""
                st = line.Split(vbTab)
                ' Lines starting with - are skipped without advancing i, so stored rows stay
                ' contiguous. Every other line needs at least two tab fields, or four when the
                ' second is n, or the indexing throws. The Finally block still closes the reader
                ' in that case.
                head = line.Substring(0, 1)
                If head = "-" Then
                Else
                    ' Example: the line A<tab>n<tab>5<tab> splits into A, n, 5 and an empty fourth
                    ' field, which becomes 0.
                    If st(1) = "n" Then
                        ' 数値項目(n)に値がない場合に0を設定
                        If st(3) = "" Then
                            st(3) = "0"
                        End If
                    End If
                    Select Case (item)
                        Case "E"
                            ' ReDim Preserve grows the array just far enough to reach index i and
                            ' keeps the earlier rows. The count is i + 1 after each stored row.
                            If i > UBound(Efile) Then ReDim Preserve Efile(i)
                            Efile(i) = st
                            Ecnt = i + 1
                        Case "F"
                            If i > UBound(Ffile) Then ReDim Preserve Ffile(i)
                            Ffile(i) = st
                            Fcnt = i + 1
                        Case "FF1"
                            If i > UBound(FF1file) Then ReDim Preserve FF1file(i)
                            FF1file(i) = st
                            FF1cnt = i + 1
                        Case "FF4"
                            If i > UBound(FF4file) Then ReDim Preserve FF4file(i)
                            FF4file(i) = st
                            FF4cnt = i + 1
                        Case "DPC"
                            If i > UBound(DPCfile) Then ReDim Preserve DPCfile(i)
                            DPCfile(i) = st
                            DPCcnt = i + 1
                        Case "D"
                            If i > UBound(Dfile) Then ReDim Preserve Dfile(i)
                            Dfile(i) = st
                            Dcnt = i + 1
                    End Select
                    i = i + 1
                End If
                line = sr.ReadLine
            Loop
        Finally
            sr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns five empty strings when ctrl is unknown or pos is at or past the array length.
    ''' Otherwise it returns the stored array itself, so a caller's changes alter the table. The
    ''' check uses capacity, not the loaded count, so a pos between the two returns a leftover row
    ''' or Nothing. A negative pos throws.
    ''' </summary>
    Public Function get_cmd(ByVal ctrl As String, ByVal pos As Integer) As String()
        Dim buf(4) As String
        Dim info() As String
        buf(0) = ""
        buf(1) = ""
        buf(2) = ""
        buf(3) = ""
        buf(4) = ""
        info = buf
        Select Case (ctrl)
            Case "E"
                If Efile.Length <= pos Then
                    Exit Select
                Else
                    info = Efile(pos)
                End If
            Case "F"
                If Ffile.Length <= pos Then
                    Exit Select
                Else
                    info = Ffile(pos)
                End If
            Case "FF1"
                If FF1file.Length <= pos Then
                    Exit Select
                Else
                    info = FF1file(pos)
                End If
            Case "FF4"
                If FF4file.Length <= pos Then
                    Exit Select
                Else
                    info = FF4file(pos)
                End If
            Case "DPC"
                If DPCfile.Length <= pos Then
                    Exit Select
                Else
                    info = DPCfile(pos)
                End If
            Case "D"
                If Dfile.Length <= pos Then
                    Exit Select
                Else
                    info = Dfile(pos)
                End If
        End Select

        Return info
    End Function

End Class
