' Windows Forms partial class that frees its designer component container when disposed and holds
' form-level fields: an ini_Ctrl reference, a mode flag, several strings and five index constants.
Imports System.Data.Odbc
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when no designer components exist, so the check avoids a
            ' null call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally ensures base disposal runs even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Private cINI As ini_Ctrl
    Private mode As Boolean
    Private indir, otdir, errdir, stdef, imp_args As String
    Private dblog As String


    Private Const POS As Integer = 0
    ''' <summary>
    ''' TYPE is bracketed because Type is a reserved word in Visual Basic; the five constants take
    ''' consecutive values 0 through 4.
    ''' </summary>
    Private Const [TYPE] As Integer = 1
    Private Const LEN As Integer = 2
    Private Const INIT As Integer = 3
    Private Const PAD As Integer = 4

End Class
