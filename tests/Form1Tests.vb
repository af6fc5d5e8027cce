''' <summary>
''' Drives Form1 as the program does: the ini and the definition files in a new current folder,
''' Show(), boxes set, buttons clicked. Message boxes that the code shows are closed by a timer,
''' and their texts kept in shown.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each instance works in its own random folder under the temp path, so tests share no files,
    ''' and Dispose deletes the folder with everything in it.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Holds the texts of closed message boxes in the order they were closed, so a test can assert
    ''' on what the form reported.
    ''' </summary>
    Private ReadOnly shown As New List(Of String)
    ''' <summary>
    ''' Being a WinForms timer, it ticks through the message loop of a modal message box, so
    ''' CloseMessageBox can close the box and let PerformClick return.
    ''' </summary>
    Private ReadOnly closer As New Timer With {.Interval = 50}
    Private form As Form1

    ''' <summary>
    ''' The err folder is made first because the ini names it as errdir, and the run tests expect
    ''' E.log in it. Setting the current folder lets the run test read dbo.E.txt at
    ''' Here("dbo.E.txt").
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Path.Combine(dir, "err"))
        Directory.SetCurrentDirectory(dir)
        AddHandler closer.Tick, AddressOf CloseMessageBox
        closer.Start()
    End Sub

    ''' <summary>
    ''' The current folder is moved out of dir before the delete, since a folder that is some
    ''' process's current folder cannot be removed on Windows.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        closer.Dispose()
        form.Dispose()
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' Open forms are copied with ToList before the loop, because Close changes
    ''' Application.OpenForms during it. The text is read from the box's non-public msgbox_text
    ''' field, found by the box type's name.
    ''' </summary>
    Private Sub CloseMessageBox(sender As Object, e As EventArgs)
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
            If box.GetType().Name = "MessageBoxForm" Then
                shown.Add(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                box.Close()
            End If
        Next
    End Sub

    Private Function Here(name As String) As String
        Return Path.Combine(dir, name)
    End Function

    ''' <summary>
    ''' Writes &lt;process name&gt;.ini, every kind's definition file and E's format file, then
    ''' shows a new Form1.
    ''' </summary>
    Private Sub Open(definition As String, Optional debug As String = "0", Optional format As String = "")
        ' COMMON holds the three folders and the debug flag; then TABLE, DEFINE and FORMAT each
        ' get a key per kind. For example, ff1 gives ff1file=dbo.FF1, then Here("ff1.def"), then
        ' Here("ff1.fmt").
        Dim ini As String = "[COMMON]" & vbCrLf & "indir=" & Here("in") & vbCrLf & "otdir=" & Here("out") & vbCrLf &
                            "errdir=" & Here("err") & vbCrLf & "debug=" & debug & vbCrLf
        For Each section In {"TABLE", "DEFINE", "FORMAT"}
            ini &= "[" & section & "]" & vbCrLf
            For Each kind In {"e", "f", "ff1", "ff4", "dpc", "d"}
                ini &= kind & "file=" & If(section = "TABLE", "dbo." & kind.ToUpper(), Here(kind & If(section = "DEFINE", ".def", ".fmt"))) & vbCrLf
                ' This runs once per section, so every kind's .def is written three times with the
                ' same definition text.
                File.WriteAllText(Here(kind & ".def"), definition)
            Next
        Next
        ' The ini is named after the running test process; the first test shows that Form1 fills
        ' its boxes from it.
        File.WriteAllText(Here(Process.GetCurrentProcess().ProcessName & ".ini"), ini)
        ' Only E's format file gets content, because the import tests run only the E file.
        File.WriteAllText(Here("e.fmt"), format)
        form = New Form1()
        form.Show()
    End Sub

    ''' <summary>Runs 実行 on input as the E file of 診療年月 201204.</summary>
    Private Sub Run(input As String)
        File.WriteAllText(Here("e.txt"), input)
        ' 201204 becomes the first column of every converted row, as the expected outputs show.
        form.Txb_sinym.Text = "201204"
        form.Txb_Efile.Text = Here("e.txt")
        form.Btn_run.PerformClick()
    End Sub

    ''' <summary>Converts input by definition through 実行, データ作成 on and ＤＢ登録 off.</summary>
    Private Function Convert(definition As String, input As String) As String
        Open(definition)
        ' With ＤＢ登録 off no bcp runs, so the result is read from e.out alone.
        form.Cbx_db.Checked = False
        form.Cbx_dt.Checked = True
        form.Txb_Eout.Text = Here("e.out")
        Run(input)
        Return File.ReadAllText(Here("e.out"))
    End Function

    ''' <summary>A bcp format file: 診療年月, ended by first, then two columns.</summary>
    Private Function Layout(first As String) As String
        ' The format holds three fields. The first field ends in first, the second in a tab, and
        ' the last in \r\n, which the bcp stub uses to split records.
        Return "9.0" & vbCrLf & "3" & vbCrLf & "1	SQLCHAR	0	6	""" & first & """	1	sinym	""""" & vbCrLf &
               "2	SQLCHAR	0	10	""\t""	2	a	""""" & vbCrLf & "3	SQLCHAR	0	10	""\r\n""	3	b	""""" & vbCrLf
    End Function

    Private Function SettingBoxes() As IEnumerable(Of TextBox)
        Dim page = form.TabPage2.Controls
        ' The settings are the text boxes placed directly on TabPage2 plus those inside its group
        ' boxes. The update test counts 21 of them.
        Return page.OfType(Of TextBox).Concat(page.OfType(Of GroupBox).SelectMany(Function(g) g.Controls.OfType(Of TextBox)))
    End Function

    <Fact>
    Public Sub Start_fills_the_settings_tab_from_the_ini()
        Open("1	x", debug:="1")

        Assert.Equal(Here("in"), form.Txb_indir.Text)
        Assert.Equal(Here("out"), form.Txb_otdir.Text)
        Assert.Equal(Here("err"), form.Txb_errdir.Text)
        Assert.Equal("dbo.E", form.Txb_etbl.Text)
        Assert.Equal("dbo.DPC", form.Txb_dpctbl.Text)
        Assert.Equal(Here("ff1.def"), form.Txb_ff1stup.Text)
        Assert.Equal(Here("d.fmt"), form.Txb_dfmt.Text)
        Assert.True(form.Cbx_dblog.Checked)
        Assert.Equal(form.RevNo, form.Lbl_ver.Text)
        Assert.Empty(shown)
    End Sub

    <Fact>
    Public Sub Update_writes_every_box_back_to_the_ini()
        Open("1	x", debug:="1")
        For Each box In SettingBoxes()
            If box.Name.EndsWith("stup") Then
                ' Each path ending in stup names a definition file. It is copied so that the path
                ' with 2 added still names a real file.
                File.Copy(box.Text, box.Text & "2")
            End If
            box.Text &= "2"
        Next
        form.Cbx_dblog.Checked = False
        form.TabControl1.SelectedTab = form.TabPage2
        form.Btn_upini.PerformClick()
        Dim expected = SettingBoxes().ToDictionary(Function(b) b.Name, Function(b) b.Text)
        ' The form is rebuilt from the ini alone, so the comparison shows what 更新 wrote.
        form.Dispose()

        form = New Form1()
        form.Show()
        Assert.Equal(expected, SettingBoxes().ToDictionary(Function(b) b.Name, Function(b) b.Text))
        Assert.Equal(21, expected.Count)
        Assert.False(form.Cbx_dblog.Checked)
        Assert.Equal({"設定を更新しました"}, shown)
    End Sub

    <Fact>
    Public Sub Run_with_data_creation_converts_the_input_by_its_definition()
        ' Definition lines pick input fields by position: 3 then 1. So "a b c" becomes 201204, c,
        ' a.
        Dim output = Convert("3	x" & vbCrLf & "1	x", "a	b	c" & vbCrLf & "d	e	f" & vbCrLf)

        Assert.Equal("201204	c	a" & vbCrLf & "201204	f	d" & vbCrLf, output)
        Assert.Contains("出力件数 ---------------------->2", form.Rtb_msg.Text)
    End Sub

    <Fact>
    Public Sub Conversion_takes_initial_values_pads_by_type_and_empties_missing_fields()
        ' position, type, length, initial value, pad character
        Dim definition = "1	n	5		0" & vbCrLf & "-comment" & vbCrLf & "2	x	4	ZZ	_" & vbCrLf & "3	x	3"
        Dim output = Convert(definition, "12	ab	cde" & vbCrLf & "	" & vbCrLf & "123456" & vbCrLf)

        ' Row one: 12 is padded with 0 to length 5, and ab is padded with _ to 4. Row two: the
        ' empty fields take their initial values ("" and ZZ) and are padded, and the missing third
        ' field stays empty. Row three: 123456 is longer than 5 and is kept whole.
        Assert.Equal({"201204	00012	ab__	cde", "201204	00000	ZZ__	", "201204	123456	ZZ__	"},
                     output.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries))
    End Sub

    <Fact>
    Public Sub Checks_before_a_run_report_an_empty_month_a_missing_input_and_a_missing_output_folder()
        Open("1	x")
        form.Cbx_dt.Checked = True
        form.Txb_Efile.Text = Here("none.txt")
        form.Txb_Eout.Text = Here("e.out")
        form.Btn_run.PerformClick()

        ' Both calls use Single, so one message box must name both the empty month and the missing
        ' input.
        Assert.Contains("診療年月が入力されていない", shown.Single())
        Assert.Contains("Ｅファイル：入力ファイルが無効", shown.Single())
        Assert.False(File.Exists(Here("e.out")))
        Assert.Equal("", form.Rtb_msg.Text)

        ' An output name beside an empty input is not checked against that input.
        shown.Clear()
        ' The none folder does not exist. F's output is set while F has no input, and it draws no
        ' message.
        form.Txb_Eout.Text = Here("none/e.out")
        form.Txb_Fout.Text = Here("f.out")
        Run("a")
        Assert.Equal("Ｅファイル：出力ファイルが無効" & vbCrLf, shown.Single())
    End Sub

    <Fact>
    Public Sub Mode_boxes_clear_and_disable_outputs_and_access_data_turns_db_entry_off()
        Open("1	x")
        form.Cbx_dt.Checked = True
        form.Txb_Dout.Text = Here("d.out")
        form.Cbx_dt.Checked = False
        Assert.Equal("", form.Txb_Dout.Text)
        Assert.False(form.Txb_Dout.Enabled Or form.Btn_dosch.Enabled)

        ' CheckBox has no PerformClick, so its protected OnClick is invoked by reflection to raise
        ' Click as a user's click would.
        form.Cbx_mdb.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.Cbx_mdb, {EventArgs.Empty})
        Assert.True(form.Cbx_mdb.Checked And form.Cbx_dt.Checked And form.Txb_Dout.Enabled)
        Assert.False(form.Cbx_db.Checked)
    End Sub

    <Fact>
    Public Sub Run_with_db_entry_imports_the_converted_rows_into_the_table()
        Open("2	x" & vbCrLf & "1	x", format:=Layout("\t"))
        ' A snapshot of the temp .tmp files before the run. The final assert expects the run to
        ' leave the same set.
        Dim temporary = Directory.GetFiles(Path.GetTempPath(), "*.tmp")
        Run("p	q" & vbCrLf & "r	s" & vbCrLf)

        ' With "2 x / 1 x", the row "p q" becomes 201204, q, p. Layout("\t") matches those tab
        ' separators, so the stub appends each row to dbo.E.txt.
        Assert.Equal({"201204	q	p", "201204	s	r"}, File.ReadAllLines(Here("dbo.E.txt")))
        Assert.Contains("2 rows copied.", form.Rtb_msg.Text)
        Assert.Equal(temporary, Directory.GetFiles(Path.GetTempPath(), "*.tmp"))
    End Sub

    <Fact>
    Public Sub Run_in_debug_mode_shows_the_bcp_command_and_its_errors_and_logs_rejected_rows()
        Open("2	x" & vbCrLf & "1	x", debug:="1", format:=Layout("|"))
        ' More error lines than a pipe holds.
        Dim rows = Enumerable.Range(1, 3000)
        ' With Layout("|"), no row holds the | that ends field one. Each of the 3000 records is
        ' therefore rejected at column 1 and written back to the -e file with its \r\n.
        Run(String.Concat(rows.Select(Function(n) "p" & n & vbTab & "q" & vbCrLf)))

        Assert.Contains("test(bcp command) --> [bcp.exe dbo.E in """, form.Rtb_msg.Text)
        Assert.Contains("0 rows copied.", form.Rtb_msg.Text)
        Assert.Contains("Error: row 3000, column 1: terminator not found", form.Rtb_msg.Text)
        Assert.Equal(String.Concat(rows.Select(Function(n) "201204	q	p" & n & vbCrLf)), File.ReadAllText(Here("err/E.log")))
    End Sub
End Class
