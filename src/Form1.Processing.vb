' Converts six kinds of tab-separated input files (E, F, FF1, FF4, DPC, D) into fixed-layout
' tab-separated files and optionally imports them into a database. At load the form stops a second
' running copy, fills its path boxes from the ini settings and hands each kind's definition file
' to the shared setup object. The browse buttons and double-clicks on the path boxes fill input
' and output names through the file dialogs. The run button validates everything with exec_check,
' then, for each kind with an input file, calls file_ctrl to reshape the data and, when database
' import is checked, dbent. The name file_ctrl returns is the file that dbent imports and may
' delete.
Option Strict Off
Option Explicit On 

Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Version string shown in Lbl_ver at load.
    ''' </summary>
    Public RevNo As String = "2012/09/29 Ver0.72"

    ''' <summary>
    ''' Holds the structure definitions for each kind key. Form1_Load fills it and file_ctrl reads
    ''' it through stp_cnt and get_cmd, so both places must use the same keys.
    ''' </summary>
    Dim setup As setupfile = New setupfile()
    'ini control
    'mode

    Public Sub New()

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。


        'ini control
        cINI = New ini_Ctrl()

        'Out data set default.
        dtout_off()
    End Sub

    ''' <summary>
    ''' Order matters here: ini_open fills the DEFINE text boxes first, and only then do the
    ''' setup.init calls read them. Swapping the steps would pass whatever the boxes held before the
    ''' ini was read.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Counts running processes with this program's process name. More than one means another
        ' copy is already running, so the user is told and the application is asked to exit.
        Dim StrSelfProcessName As String = System.Diagnostics.Process.GetCurrentProcess().ProcessName
        If System.Diagnostics.Process.GetProcessesByName(StrSelfProcessName).Length > 1 Then
            MessageBox.Show("２重起動はだめ！")
            Application.Exit()
        End If

        Lbl_ver.Text = RevNo

        'read dpcins.ini
        ini_open()

        ' Each kind key is registered with the path from its DEFINE box; these are the keys
        ' file_ctrl later passes to stp_cnt and get_cmd.
        setup.init("E", Txb_estup.Text)
        setup.init("F", Txb_fstup.Text)
        setup.init("FF1", Txb_ff1stup.Text)
        setup.init("FF4", Txb_ff4stup.Text)
        setup.init("DPC", Txb_dpcstup.Text)
        setup.init("D", Txb_dstup.Text)

    End Sub

    ''' <summary>
    ''' Copies the COMMON, TABLE, DEFINE and FORMAT settings into fields and text boxes, so the user
    ''' can see and edit every path before a run.
    ''' </summary>
    Private Sub ini_open()
        'debug log
        mode = cINI.Get_item("COMMON", "debug", False)
        ' Only the exact value "1" checks the debug-log box; any other value, including an empty
        ' one, leaves it unchecked.
        If mode = "1" Then
            Cbx_dblog.Checked = True
        Else
            Cbx_dblog.Checked = False
        End If

        'indir
        indir = cINI.Get_item("COMMON", "indir")
        ' indir is also kept in a field because Btn_sch_Click uses it as the open dialog's
        ' starting folder; otdir plays the same role for the save dialog.
        Txb_indir.Text = indir
        'otdir
        otdir = cINI.Get_item("COMMON", "otdir")
        Txb_otdir.Text = otdir
        'errdir
        errdir = cINI.Get_item("COMMON", "errdir")
        Txb_errdir.Text = errdir

        'TABLE
        Txb_etbl.Text = cINI.Get_item("TABLE", "efile")
        Txb_ftbl.Text = cINI.Get_item("TABLE", "ffile")
        Txb_ff1tbl.Text = cINI.Get_item("TABLE", "ff1file")
        Txb_ff4tbl.Text = cINI.Get_item("TABLE", "ff4file")
        Txb_dpctbl.Text = cINI.Get_item("TABLE", "dpcfile")
        Txb_dtbl.Text = cINI.Get_item("TABLE", "dfile")

        'DEFINE
        Txb_estup.Text = cINI.Get_item("DEFINE", "efile")
        Txb_fstup.Text = cINI.Get_item("DEFINE", "ffile")
        Txb_ff1stup.Text = cINI.Get_item("DEFINE", "ff1file")
        Txb_ff4stup.Text = cINI.Get_item("DEFINE", "ff4file")
        Txb_dpcstup.Text = cINI.Get_item("DEFINE", "dpcfile")
        ' Form1_Load passes these DEFINE boxes to setup.init right after this method returns.
        Txb_dstup.Text = cINI.Get_item("DEFINE", "dfile")

        'FORMAT
        Txb_efmt.Text = cINI.Get_item("FORMAT", "efile")
        Txb_ffmt.Text = cINI.Get_item("FORMAT", "ffile")
        Txb_ff1fmt.Text = cINI.Get_item("FORMAT", "ff1file")
        Txb_ff4fmt.Text = cINI.Get_item("FORMAT", "ff4file")
        Txb_dpcfmt.Text = cINI.Get_item("FORMAT", "dpcfile")
        Txb_dfmt.Text = cINI.Get_item("FORMAT", "dfile")

    End Sub

    ''' <summary>
    ''' One handler serves six browse buttons and double-clicks on the six input boxes, and each
    ''' button and its box share a target. sender is an Object, so sender.name is resolved
    ''' late-bound, which Option Strict Off permits.
    ''' </summary>
    Private Sub Btn_sch_Click(sender As System.Object, e As System.EventArgs) Handles Btn_esch.Click, Txb_Efile.DoubleClick, _
                                                                                      Btn_ff1sch.Click, Txb_FF1file.DoubleClick, _
                                                                                      Btn_fsch.Click, Txb_Ffile.DoubleClick, _
                                                                                      Btn_ff4sch.Click, Txb_FF4file.DoubleClick, _
                                                                                      Btn_dpcsch.Click, Txb_dpcfile.DoubleClick, _
                                                                                      Btn_dsch.Click, Txb_Dfile.DoubleClick

        'ファイルを開くルールを示す文字列を設定する
        OpenFileDialog.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"

        ' An empty indir leaves the dialog's starting folder unchanged.
        If indir <> "" Then
            'ダイアログボックスで最初に表示されるフォルダを以下に指定する
            OpenFileDialog.InitialDirectory = indir

        End If

        'Cancelされたか調べる
        If OpenFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            ' On cancel the target box keeps its old value. A sender not named in any branch below
            ' also leaves every box unchanged.
            Exit Sub
        End If

        'ファイル名を取得
        If sender.name = "Btn_esch" Or sender.name = "Txb_Efile" Then
            Txb_Efile.Text = OpenFileDialog.FileName
        ElseIf sender.name = "Btn_fsch" Or sender.name = "Txb_Ffile" Then
            Txb_Ffile.Text = OpenFileDialog.FileName
        ElseIf sender.name = "Btn_ff1sch" Or sender.name = "Txb_FF1file" Then
            Txb_FF1file.Text = OpenFileDialog.FileName
        ElseIf sender.name = "Btn_ff4sch" Or sender.name = "Txb_FF4file" Then
            Txb_FF4file.Text = OpenFileDialog.FileName
        ElseIf sender.name = "Btn_dpcsch" Or sender.name = "Txb_dpcfile" Then
            Txb_dpcfile.Text = OpenFileDialog.FileName
        ElseIf sender.name = "Btn_dsch" Or sender.name = "Txb_Dfile" Then
            Txb_Dfile.Text = OpenFileDialog.FileName
        End If

    End Sub

    ''' <summary>
    ''' Works like Btn_sch_Click for output names, using the save dialog and otdir. The chosen name
    ''' is only stored in a box; the file is written later by file_ctrl.
    ''' </summary>
    Private Sub Btn_osch_Click(sender As System.Object, e As System.EventArgs) Handles Btn_eosch.Click, Txb_Eout.DoubleClick, _
                                                                                       Btn_ff1osch.Click, Txb_FF1out.DoubleClick, _
                                                                                       Btn_fosch.Click, Txb_Fout.DoubleClick, _
                                                                                       Btn_ff4osch.Click, Txb_FF4out.DoubleClick, _
                                                                                       Btn_dpcosch.Click, Txb_DPCout.DoubleClick, _
                                                                                       Btn_dosch.Click, Txb_Dout.DoubleClick
        'ファイルを開くルールを示す文字列を設定する
        SaveFileDialog.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"

        If otdir <> "" Then
            'ダイアログボックスで最初に表示されるフォルダを以下に指定する
            SaveFileDialog.InitialDirectory = otdir
        End If

        'Cancelされたか調べる
        If SaveFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        'ファイル名を取得
        If sender.name = "Btn_eosch" Or sender.name = "Txb_Eout" Then
            Txb_Eout.Text = SaveFileDialog.FileName
        ElseIf sender.name = "Btn_fosch" Or sender.name = "Txb_Fout" Then
            Txb_Fout.Text = SaveFileDialog.FileName
        ElseIf sender.name = "Btn_ff1osch" Or sender.name = "Txb_FF1out" Then
            Txb_FF1out.Text = SaveFileDialog.FileName
        ElseIf sender.name = "Btn_ff4osch" Or sender.name = "Txb_FF4out" Then
            Txb_FF4out.Text = SaveFileDialog.FileName
        ElseIf sender.name = "Btn_dpcosch" Or sender.name = "Txb_DPCout" Then
            Txb_DPCout.Text = SaveFileDialog.FileName
        ElseIf sender.name = "Btn_dosch" Or sender.name = "Txb_Dout" Then
            Txb_Dout.Text = SaveFileDialog.FileName
        End If

    End Sub

    Private Sub Btn_run_Click(sender As System.Object, e As System.EventArgs) Handles Btn_run.Click
        Dim tmp_name As String
        ' One filectl instance is reused for every kind. Its four fields are overwritten before
        ' each file_ctrl call.
        Dim file As filectl = New filectl
        Dim chkmsgs As String = ""

        '
        ' 実行前チェック
        '
        chkmsgs = exec_check()

        ' Any validation message stops the whole run before any file is read or written.
        If chkmsgs <> "" Then
            MessageBox.Show(chkmsgs)
            Exit Sub
        End If

        '
        ' Ｅファイル 
        '
        If Txb_Efile.Text <> "" Then

            ' Kinds run in the fixed order E, F, FF1, FF4, DPC, D, and a kind with an empty input
            ' box is skipped. Nothing here catches exceptions, so an error in one kind ends the
            ' run before the later kinds.
            Rtb_msg.AppendText(vbCrLf)
            Rtb_msg.AppendText("============================================================" + vbCrLf)
            Rtb_msg.AppendText("Ｅファイル処理 start" + vbCrLf)

            'ファイル制御クラスへ
            file.tblname = Txb_etbl.Text        'テーブル名
            file.fmtfile = Txb_efmt.Text        'フォーマットファイル名
            file.parfile = Txb_estup.Text       '構造定義ファイル名
            file.prcfile = Txb_Efile.Text       '入力ファイル名

            ' target file name
            Rtb_msg.AppendText("　入力ファイル ------------------>" + file.prcfile + vbCrLf)

            'Out file data set.
            If Cbx_dt.Checked = True Then
                ' The output name is logged only when keeping converted data is checked, because
                ' otherwise file_ctrl writes to a temporary file.
                Rtb_msg.AppendText("　出力ファイル ------------------>" + Txb_Eout.Text + vbCrLf)
            End If

            ' 前処理
            tmp_name = file_ctrl("E", file)

            ' tmp_name is the file file_ctrl just wrote. With the database box unchecked, the kind
            ' is only converted.
            If Cbx_db.Checked = True Then
                ' DB処理
                dbent("E", tmp_name, file)
            End If

            Rtb_msg.AppendText("Ｅファイル処理 end" + vbCrLf)
            ' Scrolls to the caret so the newest log lines stay visible.
            Rtb_msg.ScrollToCaret()
        End If

        '
        ' Ｆファイル 
        '
        If Txb_Ffile.Text <> "" Then

            Rtb_msg.AppendText(vbCrLf)
            Rtb_msg.AppendText("============================================================" + vbCrLf)
            Rtb_msg.AppendText("Ｆファイル処理 start" + vbCrLf)

            'ファイル制御クラスへ
            file.tblname = Txb_ftbl.Text        'テーブル名
            file.fmtfile = Txb_ffmt.Text        'フォーマットファイル名
            file.parfile = Txb_fstup.Text       '構造定義ファイル名
            file.prcfile = Txb_Ffile.Text       '入力ファイル名

            ' target file name
            Rtb_msg.AppendText("　入力ファイル ------------------>" + file.prcfile + vbCrLf)

            'Out file data set.
            If Cbx_dt.Checked = True Then
                Rtb_msg.AppendText("　出力ファイル ------------------>" + Txb_Fout.Text + vbCrLf)
            End If

            ' 前処理
            tmp_name = file_ctrl("F", file)

            If Cbx_db.Checked = True Then
                ' DB処理
                dbent("F", tmp_name, file)
            End If

            Rtb_msg.AppendText("Ｆファイル処理 end" + vbCrLf)
            Rtb_msg.ScrollToCaret()
        End If

        '
        ' 様式１ファイル
        '
        If Txb_FF1file.Text <> "" Then

            Rtb_msg.AppendText(vbCrLf)
            Rtb_msg.AppendText("============================================================" + vbCrLf)
            Rtb_msg.AppendText("様式１ファイル処理 start" + vbCrLf)

            'ファイル制御クラスへ
            file.tblname = Txb_ff1tbl.Text        'テーブル名
            file.fmtfile = Txb_ff1fmt.Text        'フォーマットファイル名
            file.parfile = Txb_ff1stup.Text       '構造定義ファイル名
            file.prcfile = Txb_FF1file.Text       '入力ファイル名

            ' target file name
            Rtb_msg.AppendText("　入力ファイル ------------------>" + file.prcfile + vbCrLf)

            'Out file data set.
            If Cbx_dt.Checked = True Then
                Rtb_msg.AppendText("　出力ファイル ------------------>" + Txb_FF1out.Text + vbCrLf)
            End If

            ' 前処理
            tmp_name = file_ctrl("FF1", file)

            If Cbx_db.Checked = True Then
                ' DB処理
                dbent("FF1", tmp_name, file)
            End If

            Rtb_msg.AppendText("様式１ファイル処理 end" + vbCrLf)
            Rtb_msg.ScrollToCaret()
        End If

        '
        ' 様式４ファイル
        '
        If Txb_FF4file.Text <> "" Then

            Rtb_msg.AppendText(vbCrLf)
            Rtb_msg.AppendText("============================================================" + vbCrLf)
            Rtb_msg.AppendText("様式４ファイル処理 start" + vbCrLf)

            'ファイル制御クラスへ
            file.tblname = Txb_ff4tbl.Text        'テーブル名
            file.fmtfile = Txb_ff4fmt.Text        'フォーマットファイル名
            file.parfile = Txb_ff4stup.Text       '構造定義ファイル名
            file.prcfile = Txb_FF4file.Text       '入力ファイル名

            ' target file name
            Rtb_msg.AppendText("　入力ファイル ------------------>" + file.prcfile + vbCrLf)

            'Out file data set.
            If Cbx_dt.Checked = True Then
                Rtb_msg.AppendText("　出力ファイル ------------------>" + Txb_FF4out.Text + vbCrLf)
            End If

            ' 前処理
            tmp_name = file_ctrl("FF4", file)

            If Cbx_db.Checked = True Then
                ' DB処理
                dbent("FF4", tmp_name, file)
            End If

            Rtb_msg.AppendText("様式４ファイル処理 end" + vbCrLf)
            Rtb_msg.ScrollToCaret()
        End If

        '
        ' ＤＰＣファイル
        '
        If Txb_dpcfile.Text <> "" Then

            Rtb_msg.AppendText(vbCrLf)
            Rtb_msg.AppendText("============================================================" + vbCrLf)
            Rtb_msg.AppendText("ＤＰＣファイル処理 start" + vbCrLf)

            'ファイル制御クラスへ
            file.tblname = Txb_dpctbl.Text        'テーブル名
            file.fmtfile = Txb_dpcfmt.Text        'フォーマットファイル名
            file.parfile = Txb_dpcstup.Text       '構造定義ファイル名
            file.prcfile = Txb_dpcfile.Text        '入力ファイル名

            ' target file name
            Rtb_msg.AppendText("　入力ファイル ------------------>" + file.prcfile + vbCrLf)

            'Out file data set.
            If Cbx_dt.Checked = True Then
                Rtb_msg.AppendText("　出力ファイル ------------------>" + Txb_DPCout.Text + vbCrLf)
            End If

            ' 前処理
            tmp_name = file_ctrl("DPC", file)

            If Cbx_db.Checked = True Then
                ' DB処理
                dbent("DPC", tmp_name, file)
            End If

            Rtb_msg.AppendText("ＤＰＣファイル処理 end" + vbCrLf)
            Rtb_msg.ScrollToCaret()
        End If

        ' D is also the fallback in file_ctrl: its Case Else maps any other key to Txb_Dout.
        If Txb_Dfile.Text <> "" Then

            Rtb_msg.AppendText(vbCrLf)
            Rtb_msg.AppendText("============================================================" + vbCrLf)
            Rtb_msg.AppendText("Ｄファイル処理 start" + vbCrLf)

            'ファイル制御クラスへ
            file.tblname = Txb_dtbl.Text        'テーブル名
            file.fmtfile = Txb_dfmt.Text        'フォーマットファイル名
            file.parfile = Txb_dstup.Text       '構造定義ファイル名
            file.prcfile = Txb_Dfile.Text       '入力ファイル名

            ' target file name
            Rtb_msg.AppendText("　入力ファイル ------------------>" + file.prcfile + vbCrLf)

            'Out file data set.
            If Cbx_dt.Checked = True Then
                Rtb_msg.AppendText("　出力ファイル ------------------>" + Txb_Dout.Text + vbCrLf)
            End If

            ' 前処理
            tmp_name = file_ctrl("D", file)

            If Cbx_db.Checked = True Then
                ' DB処理
                dbent("D", tmp_name, file)
            End If

            Rtb_msg.AppendText("Ｄファイル処理 end" + vbCrLf)
            Rtb_msg.ScrollToCaret()
        End If

    End Sub

    '-----------------------------------------------------------------------------------
    ' Name	: Function
    ' Function	: 実行前チェック
    ' Argument	: 
    ' Return	: エラーメッセージ
    ' Remark	: 
    '--------------------------------------------------------------------------------
    Private Function exec_check() As String
        ' Messages accumulate so the user sees every problem at once; an empty result means the
        ' run may go ahead.
        Dim msgs As String = ""

        ' 入力必須チェック
        If Txb_sinym.Text = "" Then
            msgs = msgs + "診療年月が入力されていない" + vbCrLf
        End If

        ' 文字数チェック
        If Txb_sinym.Text.Length <> 6 Then
            ' An empty month produces both this message and the previous one. Only the length is
            ' checked, so "201209" passes, as would any six characters.
            msgs = msgs + "診療年月の誤り" + vbCrLf
        End If

        ' 入力ファイルチェック
        If Txb_Efile.Text <> "" Then
            ' Input files are checked only when their box is filled; an empty box means the kind
            ' is skipped.
            If System.IO.File.Exists(Txb_Efile.Text) = False Then
                msgs = msgs + "Ｅファイル：入力ファイルが無効" + vbCrLf
            End If
        End If

        If Txb_Ffile.Text <> "" Then
            If System.IO.File.Exists(Txb_Ffile.Text) = False Then
                msgs = msgs + "Ｆファイル：入力ファイルが無効" + vbCrLf
            End If
        End If

        If Txb_FF1file.Text <> "" Then
            If System.IO.File.Exists(Txb_FF1file.Text) = False Then
                msgs = msgs + "様式１ファイル：入力ファイルが無効" + vbCrLf
            End If
        End If

        If Txb_FF4file.Text <> "" Then
            If System.IO.File.Exists(Txb_FF4file.Text) = False Then
                msgs = msgs + "様式４ファイル：入力ファイルが無効" + vbCrLf
            End If
        End If

        If Txb_dpcfile.Text <> "" Then
            If System.IO.File.Exists(Txb_dpcfile.Text) = False Then
                msgs = msgs + "ＤＰＣファイル：入力ファイルが無効" + vbCrLf
            End If
        End If

        If Txb_Dfile.Text <> "" Then
            If System.IO.File.Exists(Txb_Dfile.Text) = False Then
                msgs = msgs + "Ｄファイル：入力ファイルが無効" + vbCrLf
            End If
        End If

        ' 誤りがある場合は終わり
        If msgs <> "" Then
            ' Returning here skips the output checks whenever an earlier message exists, including
            ' month errors. Output problems therefore show only after these are corrected.
            Return msgs
        End If

        ' 出力ファイルチェック（出力先のフォルダが有ること）
        If Txb_Eout.Text <> "" And Cbx_dt.checked = True Then
            ' GetFullPath resolves a relative name against the current directory. Only the parent
            ' folder must exist, because file_ctrl creates the file. This check applies to any
            ' filled output box, even when the matching input box is empty.
            If System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(Txb_Eout.Text))) = False Then
                msgs = msgs + "Ｅファイル：出力ファイルが無効" + vbCrLf
            End If
        End If

        If Txb_Fout.Text <> "" And Cbx_dt.checked = True Then
            If System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(Txb_Fout.Text))) = False Then
                msgs = msgs + "Ｆファイル：出力ファイルが無効" + vbCrLf
            End If
        End If

        If Txb_FF1out.Text <> "" And Cbx_dt.checked = True Then
            If System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(Txb_FF1out.Text))) = False Then
                msgs = msgs + "様式１ファイル：出力ファイルが無効" + vbCrLf
            End If
        End If

        If Txb_FF4out.Text <> "" And Cbx_dt.checked = True Then
            If System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(Txb_FF4out.Text))) = False Then
                msgs = msgs + "様式４ファイル：出力ファイルが無効" + vbCrLf
            End If
        End If

        If Txb_DPCout.Text <> "" And Cbx_dt.checked = True Then
            If System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(Txb_DPCout.Text))) = False Then
                msgs = msgs + "ＤＰＣファイル：出力ファイルが無効" + vbCrLf
            End If
        End If

        If Txb_Dout.Text <> "" And Cbx_dt.checked = True Then
            If System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(Txb_Dout.Text))) = False Then
                msgs = msgs + "Ｄファイル：出力ファイルが無効" + vbCrLf
            End If
        End If

        '出力データをセットした時のチェック
        If Cbx_dt.Checked = True Then
            ' When converted data is kept, every kind with an input needs an output name, because
            ' file_ctrl writes there instead of to a temporary file.
            If Txb_Efile.Text <> "" And Txb_Eout.Text = "" Then
                msgs = msgs + "Ｅファイル：出力ファイル名が未入力" + vbCrLf
            End If

            If Txb_Ffile.Text <> "" And Txb_Fout.Text = "" Then
                msgs = msgs + "Ｆファイル：出力ファイル名が未入力" + vbCrLf
            End If

            If Txb_FF1file.Text <> "" And Txb_FF1out.Text = "" Then
                msgs = msgs + "様式１ファイル：出力ファイル名が未入力" + vbCrLf
            End If

            If Txb_FF4file.Text <> "" And Txb_FF4out.Text = "" Then
                msgs = msgs + "様式４ファイル：出力ファイル名が未入力" + vbCrLf
            End If

            If Txb_dpcfile.Text <> "" And Txb_DPCout.Text = "" Then
                msgs = msgs + "ＤＰＣファイル：出力ファイル名が未入力" + vbCrLf
            End If

            If Txb_Dfile.Text <> "" And Txb_Dout.Text = "" Then
                msgs = msgs + "Ｄファイル：出力ファイル名が未入力" + vbCrLf
            End If

            ' 上書きﾁｪｯｸ
            If Txb_Efile.Text = Txb_Eout.Text And Txb_Efile.Text <> "" Then
                ' Writing to the input file would overwrite it while it is being read. The
                ' comparison uses the text as typed.
                msgs = msgs + "Ｅファイル：入力ファイル名と出力ファイル名が同じ" + vbCrLf
            End If

            If Txb_Ffile.Text = Txb_Fout.Text And Txb_Ffile.Text <> "" Then
                msgs = msgs + "Ｆファイル：入力ファイル名と出力ファイル名が同じ" + vbCrLf
            End If

            If Txb_FF1file.Text = Txb_FF1out.Text And Txb_FF1file.Text <> "" Then
                msgs = msgs + "様式１：入力ファイル名と出力ファイル名が同じ" + vbCrLf
            End If

            If Txb_FF4file.Text = Txb_FF4out.Text And Txb_FF4file.Text <> "" Then
                msgs = msgs + "様式４：入力ファイル名と出力ファイル名が同じ" + vbCrLf
            End If

            If Txb_dpcfile.Text = Txb_DPCout.Text And Txb_dpcfile.Text <> "" Then
                msgs = msgs + "ＤＰＣ：入力ファイル名と出力ファイル名が同じ" + vbCrLf
            End If

            If Txb_Dfile.Text = Txb_Dout.Text And Txb_Dfile.Text <> "" Then
                msgs = msgs + "Ｄ：入力ファイル名と出力ファイル名が同じ" + vbCrLf
            End If
        End If

        ' An empty string here lets Btn_run_Click proceed.
        Return msgs
    End Function

    '-----------------------------------------------------------------------------------
    ' Name	: Sub
    ' Function	: データベース処理
    ' Argument	: 
    ' Return	: なし
    ' Remark	: 
    '--------------------------------------------------------------------------------
    Private Sub dbent(ctrl As String, tmp_name As String, ByVal file As filectl)

        ' impdb receives the converted file name and the filectl whose table and format names
        ' Btn_run_Click set for this kind.
        Rtb_msg.AppendText("【ＤＢ処理開始】" + vbCrLf)

        ' インポート
        impdb(ctrl, tmp_name, file)

        Rtb_msg.AppendText("【ＤＢ処理終了】" + vbCrLf)

        ' 作成した一時ファイルを削除する
        If Cbx_dt.Checked = False Then
            ' When the keep-data box is unchecked, tmp_name came from GetTempFileName in
            ' file_ctrl, so the file is removed after import. When it is checked, tmp_name is the
            ' user's output file and stays.
            System.IO.File.Delete(tmp_name)
        End If

    End Sub

    '-----------------------------------------------------------------------------------
    ' Name	: Function
    ' Function	: 前処理（構造定義によるデータ変換）
    ' Argument	: ctrl = 種別(E, F, FF1, FF4, DPC, D), file = ファイル制御クラス
    ' Return	: 作成したデータファイル名
    ' Remark	: データ作成時は出力ファイル、それ以外は一時ファイル
    '--------------------------------------------------------------------------------
    Private Function file_ctrl(ByVal ctrl As String, ByVal file As filectl) As String
        ' Reads the input line by line, picks fields by position using the kind's definitions,
        ' applies default values and padding, and writes each row with the treatment month in
        ' front.
        Dim tmp_name, line, cmd(), defs()(), fld(), buf(), value As String
        Dim i, no, cnt As Integer

        ' The destination is the kind's output box when converted data is kept, otherwise a new
        ' temporary file.
        If Cbx_dt.Checked = True Then
            Select Case (ctrl)
                Case "E"
                    tmp_name = Txb_Eout.Text
                Case "F"
                    tmp_name = Txb_Fout.Text
                Case "FF1"
                    tmp_name = Txb_FF1out.Text
                Case "FF4"
                    tmp_name = Txb_FF4out.Text
                Case "DPC"
                    tmp_name = Txb_DPCout.Text
                Case Else
                    ' Case Else covers "D" and any unexpected key.
                    tmp_name = Txb_Dout.Text
            End Select
        Else
            ' GetTempFileName creates an empty, uniquely named file and returns its path; the
            ' writer below overwrites it.
            tmp_name = System.IO.Path.GetTempFileName()
        End If

        ' 定義は1度だけ読み、後ろの欠けた項目は空とする
        ReDim defs(setup.stp_cnt(ctrl) - 1)
        ' Definitions are fetched once, before the read loop, not once per line. If stp_cnt
        ' returns 0, defs is empty and every output row is just the month followed by one tab.
        For i = 0 To defs.Length - 1
            defs(i) = setup.get_cmd(ctrl, i)
            ' ReDim Preserve makes each definition exactly PAD+1 items long. Missing trailing
            ' items become Nothing, which VB compares equal to "", and items past PAD are dropped.
            ' POS, INIT, TYPE and LEN must therefore be indexes no larger than PAD.
            ReDim Preserve defs(i)(PAD)
        Next

        ' Both the reader and the writer use the system default ANSI encoding, so the output keeps
        ' the input's code page.
        Dim sr As New StreamReader(file.prcfile, System.Text.Encoding.Default)
        ' Append is False, so an existing output file is replaced.
        Dim sw As New StreamWriter(tmp_name, False, System.Text.Encoding.Default)
        cnt = 0
        line = sr.ReadLine
        Do While Not line Is Nothing
            ' An empty input line splits into one empty field, so it still yields a row built
            ' mostly from default values.
            fld = line.Split(vbTab)
            ReDim buf(defs.Length - 1)
            For i = 0 To defs.Length - 1
                cmd = defs(i)
                value = ""
                ' Positions are 1-based: a POS of "3" gives Val 3 and takes fld(2). A blank or
                ' non-numeric POS gives 0, and like any position beyond the field count it leaves
                ' value empty.
                no = Val(cmd(POS))
                If no >= 1 And no <= fld.Length Then
                    value = fld(no - 1)
                End If
                ' 値がない場合は初期値
                If value = "" Then
                    ' An empty or missing field falls back to the definition's initial value.
                    value = cmd(INIT)
                End If
                ' 桁埋め（数値項目は左、それ以外は右）
                If cmd(PAD) <> "" Then
                    ' For type "n", value "12" with LEN "5" and PAD "0" becomes "00012"; for other
                    ' types, "AB" with LEN "4" and PAD " " becomes "AB  ". Only PAD's first
                    ' character is used, and values already longer than LEN are left as they are.
                    If cmd([TYPE]) = "n" Then
                        value = value.PadLeft(Val(cmd(LEN)), cmd(PAD).Chars(0))
                    Else
                        value = value.PadRight(Val(cmd(LEN)), cmd(PAD).Chars(0))
                    End If
                End If
                buf(i) = value
            Next
            ' Each row is the month, a tab, then one column per definition. For example, month
            ' "201209" with fields "00012" and "AB  " gives "201209", a tab, "00012", a tab and
            ' "AB  ", ended by CRLF.
            sw.Write(Txb_sinym.Text & vbTab & String.Join(vbTab, buf) & vbCrLf)
            ' Every input line is counted, including empty ones.
            cnt = cnt + 1
            line = sr.ReadLine
        Loop
        sr.Dispose()
        sw.Dispose()

        Rtb_msg.AppendText("　出力件数 ---------------------->" & cnt & vbCrLf)

        ' Btn_run_Click passes this name to dbent for import and possible deletion.
        Return tmp_name
    End Function
End Class
