' Wraps MessageBox.Show in shared helpers, each fixing the caption, button set and icon for one
' kind of dialog. The two confirmation helpers return the clicked button as an Integer, so callers
' compare it against DialogResult values.
Option Explicit On
Option Strict On

Imports System.Windows.Forms

Public Class MyMessage

    'エラーメッセージ
    Public Shared Sub ErrorMsg(ByRef strMessage As String)

        MessageBox.Show(strMessage, "エラー", _
            MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    '完了メッセージ
    Public Shared Sub KanryoMsg(ByRef strMessage As String)

        MessageBox.Show(strMessage, "完了", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    'yes,noメッセージ
    Public Shared Function KakuninMsg(ByRef strMessage As String) As Integer

        ' Under Option Strict, CInt is needed to turn the DialogResult into its numeric value, so
        ' a Yes click returns CInt(DialogResult.Yes).
        Return CInt(MessageBox.Show(strMessage, "確認", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Warning))

    End Function

    'ok,cancelメッセージ
    Public Shared Function OkCancelMsg(ByRef strMessage As String) As Integer

        ' Returns CInt(DialogResult.OK) or CInt(DialogResult.Cancel); closing the box counts as
        ' Cancel.
        Return CInt(MessageBox.Show(strMessage, "確認", _
            MessageBoxButtons.OKCancel, MessageBoxIcon.Warning))

    End Function

    '警告メッセージ
    Public Shared Sub KeikokuMsg(ByRef strMessage As String)

        MessageBox.Show(strMessage, "警告", MessageBoxButtons.OK, _
            MessageBoxIcon.Warning)

    End Sub

    'Informationメッセージ
    Public Shared Sub InfoMsg(ByRef strMessage As String)

        MessageBox.Show(strMessage, "Info", MessageBoxButtons.OK, _
            MessageBoxIcon.Information)

    End Sub

End Class
