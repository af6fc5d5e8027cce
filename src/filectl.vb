''' <summary>
''' Carries one data kind's files from Btn_run_Click to file_ctrl, dbent and impdb.
''' </summary>
Public Class filectl
    Public Property tblname As String   'テーブル名
    Public Property fmtfile As String   'フォーマットファイル名
    Public Property parfile As String   '構造定義ファイル名
    Public Property prcfile As String   '入力ファイル名
End Class
