' Runs bcp imports and handles the settings screen of Form1. impdb fills a bcp argument template
' from a table definition, starts bcp.exe without a window and streams its output into Rtb_msg.
' The settings handlers put chosen files and folders into text boxes. Those values reach the INI
' file and the setup tables only when Btn_upini_Click writes them through ini_Ctrl and reloads
' each definition file. ini_Ctrl wraps the Win32 private profile functions and locates its INI
' file from the working directory and the process name.
Imports System
Imports System.IO
Imports System.Threading.Thread
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.Diagnostics

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a bcp "in" command for one table and runs it, writing its output to Rtb_msg. The
    ''' target table and format file come from file; ctrl only names the error log. -T logs in with
    ''' Windows integrated authentication. Example: tblname "dbo.E", tmp_name "C:\in\e.txt" and
    ''' fmtfile "C:\fmt\e.fmt" give: dbo.E in "C:\in\e.txt" -f "C:\fmt\e.fmt"  -T
    ''' </summary>
    Private Sub impdb(ByVal ctrl As String, ByVal tmp_name As String, ByVal file As filectl)
        Dim msg As String
        Dim cmd, args As String
        cmd = "bcp.exe"
        args = "@dbtable in ""@tmpfile"" -f ""@format""  -T "
        ' Each placeholder appears once in the template, so one Replace per placeholder fills it,
        ' and each value is placed as it is inside the quotes the template already supplies.
        args = Replace(args, "@dbtable", file.tblname)
        args = Replace(args, "@tmpfile", tmp_name)
        args = Replace(args, "@format", file.fmtfile)
        If mode = True Then
            ' -e makes bcp write rows it rejects to <errdir>\<ctrl>.log. This is only added in
            ' debug mode.
            args = args & " -e """ & Txb_errdir.Text & "\" & ctrl & ".log"""
            Rtb_msg.AppendText(vbCrLf)
            Rtb_msg.AppendText("test(bcp command) --> [" & cmd & " " & args & "]" & vbCrLf)
            Rtb_msg.AppendText(vbCrLf)
        End If
        ' This runs after the debug echo, so the echoed command shows single backslashes while bcp
        ' receives every backslash doubled, including those in the -e log path.
        args = Replace(args, "\", "\\")
        Dim p As New System.Diagnostics.Process()
        p.StartInfo.FileName = cmd
        p.StartInfo.Arguments = args
        p.StartInfo.CreateNoWindow = True
        ' UseShellExecute must be False for the output streams to be redirected, and
        ' CreateNoWindow keeps the bcp console hidden.
        p.StartInfo.UseShellExecute = False
        p.StartInfo.RedirectStandardOutput = True
        p.StartInfo.RedirectStandardError = True

        p.Start()
        ' stderr は別に読み切り、bcp が書き込みで止まらないようにする
        Dim errout As Task(Of String) = p.StandardError.ReadToEndAsync()

        ' stdout から、1行読み込み
        msg = p.StandardOutput.ReadLine()

        ' stdout から、1行ずつ読み込み
        Do While Not msg Is Nothing
            ' Each line is appended and scrolled as it arrives, but the loop runs on the calling
            ' thread and blocks it until bcp closes its standard output.
            Rtb_msg.AppendText(msg & vbCrLf)
            msg = p.StandardOutput.ReadLine()
            Rtb_msg.ScrollToCaret()
        Loop
        Rtb_msg.ScrollToCaret()
        ' ReadLine has already drained stdout, so ReadToEnd adds nothing here. errout.Result waits
        ' for the stderr read started above, and any error text is appended after the normal
        ' output.
        msg = p.StandardOutput.ReadToEnd() & errout.Result
        If msg <> "" Then
            Rtb_msg.AppendText(msg)
        End If
        Rtb_msg.ScrollToCaret()
        ' WaitForExit comes after both streams are fully read, so bcp cannot stall on a full pipe
        ' while this thread waits for it.
        p.WaitForExit()
        p.Dispose()

    End Sub

    Private Sub Cbx_dt_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cbx_dt.CheckedChanged
        If Cbx_dt.Checked = True Then
            dtout_on()
        Else
            dtout_off()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the text discards any output paths typed earlier, because dtout_on re-enables these
    ''' controls but leaves them empty.
    ''' </summary>
    Private Sub dtout_off()
        Txb_Eout.Enabled = False
        Txb_Fout.Enabled = False
        Txb_FF1out.Enabled = False
        Txb_FF4out.Enabled = False
        Txb_DPCout.Enabled = False
        Txb_Dout.Enabled = False
        Txb_Eout.Text = ""
        Txb_Fout.Text = ""
        Txb_FF1out.Text = ""
        Txb_FF4out.Text = ""
        Txb_DPCout.Text = ""
        Txb_Dout.Text = ""
        Btn_eosch.Enabled = False
        Btn_fosch.Enabled = False
        Btn_ff1osch.Enabled = False
        Btn_ff4osch.Enabled = False
        Btn_dpcosch.Enabled = False
        Btn_dosch.Enabled = False
    End Sub

    Private Sub dtout_on()
        Txb_Eout.Enabled = True
        Txb_Fout.Enabled = True
        Txb_FF1out.Enabled = True
        Txb_FF4out.Enabled = True
        Txb_DPCout.Enabled = True
        Txb_Dout.Enabled = True
        Btn_eosch.Enabled = True
        Btn_fosch.Enabled = True
        Btn_ff1osch.Enabled = True
        Btn_ff4osch.Enabled = True
        Btn_dpcosch.Enabled = True
        Btn_dosch.Enabled = True
    End Sub

    ''' <summary>
    ''' Saves every settings box to the INI file and then reloads all six definition tables, so new
    ''' definition paths take effect at once. Keys sit in the COMMON section (folders and the debug
    ''' flag) and in the TABLE, DEFINE and FORMAT sections, each keyed efile, ffile, ff1file,
    ''' ff4file, dpcfile and dfile.
    ''' </summary>
    Private Sub Btn_upini_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_upini.Click

        cINI.put_ini("COMMON", "indir", Txb_indir.Text)
        cINI.put_ini("COMMON", "otdir", Txb_otdir.Text)
        cINI.put_ini("COMMON", "errdir", Txb_errdir.Text)
        ' mode changes together with the stored flag, so the debug output and the -e option in
        ' impdb switch at once.
        If Cbx_dblog.Checked Then
            cINI.put_ini("COMMON", "debug", "True")
            mode = True
        Else
            cINI.put_ini("COMMON", "debug", "False")
            mode = False
        End If

        cINI.put_ini("TABLE", "efile", Txb_etbl.Text)
        cINI.put_ini("TABLE", "ffile", Txb_ftbl.Text)
        cINI.put_ini("TABLE", "ff1file", Txb_ff1tbl.Text)
        cINI.put_ini("TABLE", "ff4file", Txb_ff4tbl.Text)
        cINI.put_ini("TABLE", "dpcfile", Txb_dpctbl.Text)
        cINI.put_ini("TABLE", "dfile", Txb_dtbl.Text)

        cINI.put_ini("DEFINE", "efile", Txb_estup.Text)
        cINI.put_ini("DEFINE", "ffile", Txb_fstup.Text)
        cINI.put_ini("DEFINE", "ff1file", Txb_ff1stup.Text)
        cINI.put_ini("DEFINE", "ff4file", Txb_ff4stup.Text)
        cINI.put_ini("DEFINE", "dpcfile", Txb_dpcstup.Text)
        cINI.put_ini("DEFINE", "dfile", Txb_dstup.Text)

        cINI.put_ini("FORMAT", "efile", Txb_efmt.Text)
        cINI.put_ini("FORMAT", "ffile", Txb_ffmt.Text)
        cINI.put_ini("FORMAT", "ff1file", Txb_ff1fmt.Text)
        cINI.put_ini("FORMAT", "ff4file", Txb_ff4fmt.Text)
        cINI.put_ini("FORMAT", "dpcfile", Txb_dpcfmt.Text)
        cINI.put_ini("FORMAT", "dfile", Txb_dfmt.Text)

        ' setup.init rereads each definition file from the DEFINE path just written. If a file is
        ' missing, it shows a message and keeps the rows loaded earlier for that kind.
        setup.init("E", Txb_estup.Text)
        setup.init("F", Txb_fstup.Text)
        setup.init("FF1", Txb_ff1stup.Text)
        setup.init("FF4", Txb_ff4stup.Text)
        setup.init("DPC", Txb_dpcstup.Text)
        setup.init("D", Txb_dstup.Text)

        MessageBox.Show("設定を更新しました")

    End Sub

    ''' <summary>
    ''' One handler serves 18 browse buttons. sender.name is resolved late-bound, and each name
    ''' picks the text box that receives the chosen path. Cancelling the dialog changes nothing, and
    ''' the path is not written to the INI file here.
    ''' </summary>
    Private Sub Btn_define_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_dpcfmtsch.Click, Btn_ff1defsch.Click, Btn_edefsch.Click, Btn_efmtsch.Click, Btn_dpcdefsch.Click, Btn_ff1fmtsch.Click, Btn_etbl.Click, Btn_fdefsch.Click, Btn_ffmtsch.Click, Btn_ftbl.Click, Btn_dfmtsch.Click, Btn_ddefsch.Click, Btn_dpctbl.Click, Btn_dtbl.Click, Btn_ff1tbl.Click, Btn_ff4tbl.Click, Btn_ff4defsch.Click, Btn_ff4fmtsch.Click
        If (OpenFileDialog.ShowDialog() <> DialogResult.OK) Then
            Return
        End If
        Select Case sender.name
            Case "Btn_etbl"
                Txb_etbl.Text = OpenFileDialog.FileName
            Case "Btn_edefsch"
                Txb_estup.Text = OpenFileDialog.FileName
            Case "Btn_efmtsch"
                Txb_efmt.Text = OpenFileDialog.FileName
            Case "Btn_ftbl"
                Txb_ftbl.Text = OpenFileDialog.FileName
            Case "Btn_fdefsch"
                Txb_fstup.Text = OpenFileDialog.FileName
            Case "Btn_ffmtsch"
                Txb_ffmt.Text = OpenFileDialog.FileName
            Case "Btn_ff1tbl"
                Txb_ff1tbl.Text = OpenFileDialog.FileName
            Case "Btn_ff1defsch"
                Txb_ff1stup.Text = OpenFileDialog.FileName
            Case "Btn_ff1fmtsch"
                Txb_ff1fmt.Text = OpenFileDialog.FileName
            Case "Btn_ff4tbl"
                Txb_ff4tbl.Text = OpenFileDialog.FileName
            Case "Btn_ff4defsch"
                Txb_ff4stup.Text = OpenFileDialog.FileName
            Case "Btn_ff4fmtsch"
                Txb_ff4fmt.Text = OpenFileDialog.FileName
            Case "Btn_dpctbl"
                Txb_dpctbl.Text = OpenFileDialog.FileName
            Case "Btn_dpcdefsch"
                Txb_dpcstup.Text = OpenFileDialog.FileName
            Case "Btn_dpcfmtsch"
                Txb_dpcfmt.Text = OpenFileDialog.FileName
            Case "Btn_dtbl"
                Txb_dtbl.Text = OpenFileDialog.FileName
            Case "Btn_ddefsch"
                Txb_dstup.Text = OpenFileDialog.FileName
            Case "Btn_dfmtsch"
                Txb_dfmt.Text = OpenFileDialog.FileName
        End Select

    End Sub

    ''' <summary>
    ''' The dialog starts from the indir, otdir or errdir field rather than from the current text
    ''' box text. Cancelling leaves the text box unchanged.
    ''' </summary>
    Private Sub Btn_dir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_indir.Click, Btn_otdir.Click, Btn_errdir.Click
        'フォルダを選択する場合
        Select Case sender.name
            Case "Btn_indir"
                FolderBrowserDialog.SelectedPath = indir
            Case "Btn_otdir"
                FolderBrowserDialog.SelectedPath = otdir
            Case "Btn_errdir"
                FolderBrowserDialog.SelectedPath = errdir
        End Select

        If (FolderBrowserDialog.ShowDialog() = DialogResult.OK) Then
            '[フォルダ選択]ダイアログで選択されたフォルダへのパスを取得する
            Select Case sender.name
                Case "Btn_indir"
                    Txb_indir.Text = FolderBrowserDialog.SelectedPath
                Case "Btn_otdir"
                    Txb_otdir.Text = FolderBrowserDialog.SelectedPath
                Case "Btn_errdir"
                    Txb_errdir.Text = FolderBrowserDialog.SelectedPath
            End Select
        Else
            Return
        End If
    End Sub

	Private Sub Cbx_mdb_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)

	End Sub

	Private Sub Cbx_db_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)

	End Sub

	''' <summary>
	''' Always clears Cbx_db and checks Cbx_dt. Checking Cbx_dt raises its CheckedChanged
	''' handler, which enables the output fields.
	''' </summary>
	Private Sub Cbx_mdb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cbx_mdb.Click
		Cbx_db.Checked = False
		Cbx_dt.Checked = True
		If Not (Cbx_mdb.Checked) Then
			Cbx_dt.Checked = True
		End If
	End Sub

	''' <summary>
	''' Setting Checked in code raises CheckedChanged but not Click, so Cbx_mdb_Click does not run
	''' from here. When Cbx_dt is unchecked, Cbx_mdb is checked again, so one of the two stays
	''' checked.
	''' </summary>
	Private Sub Cbx_db_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cbx_db.Click
		Cbx_mdb.Checked = False
		If Not (Cbx_dt.Checked) Then
			Cbx_mdb.Checked = True
		End If
	End Sub
End Class

''' <summary>
''' Reads and writes keys in one INI file, whose path is fixed when the object is constructed.
''' </summary>
Public Class ini_Ctrl

    ''' <summary>
    ''' Declared without Auto, so its strings are marshalled as ANSI. The read functions use Auto
    ''' and take the Unicode entry points on Windows NT based systems.
    ''' </summary>
    Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    Declare Auto Function GetPrivateProfileString Lib "KERNEL32.DLL" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Declare Auto Function GetPrivateProfileInt Lib "KERNEL32.DLL" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer
    Dim curdir, ini_file As String

    Public Sub New()
        curdir = Directory.GetCurrentDirectory
        Dim p As Process = Process.GetCurrentProcess()
        ' The path comes from the working directory at construction time, not from the
        ' executable's folder. For example, a process named app started in C:\work uses
        ' C:\work\app.ini.
        ini_file = curdir & "\" & p.ProcessName & ".ini"
    End Sub

    ''' <summary>
    ''' Returns the API's integer result as text: nonzero on success and "0" on failure. The
    ''' settings handler ignores it. The API creates the file or section if it does not exist.
    ''' </summary>
    Public Function put_ini(ByVal group As String, ByVal tag As String, ByVal item As String) As String
        Return (WritePrivateProfileString(group, tag, item, ini_file))
    End Function
    Public Function Get_item(ByVal group As String, ByVal tag As String) As String
        Dim s As New System.Text.StringBuilder
        s.Capacity = 256
        ' The capacity is passed as nSize, so a value longer than 255 characters comes back
        ' truncated. A missing key or section returns the empty default, which cannot be told
        ' apart from an empty value.
        GetPrivateProfileString(group, tag, "", s, s.Capacity, ini_file)
        Return s.ToString
    End Function
    Public Function Get_item(ByVal group As String, ByVal tag As String, ByVal def As Boolean) As String
        Dim value As String
        Dim s As New System.Text.StringBuilder
        s.Capacity = 256
        GetPrivateProfileString(group, tag, "", s, s.Capacity, ini_file)
        value = s.ToString
        ' An empty or missing value returns def converted to text, so True gives "True" and False
        ' gives "False".
        If (value = "") Then
            Return (def)
        Else
            Return (value)
        End If
    End Function
End Class
