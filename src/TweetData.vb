' Holds one tweet's text and creation time, each cut from a raw text line by fixed character
' offsets after a key marker. The constructor calls MakeDate on the created_at line first, then
' extracts the text from the full_text line. If either marker is absent, the matching fields stay
' Nothing, and DayNum stays 0.
Option Explicit On
Option Strict On
Public Class TweetData
    Private m_tweet As String            'ツイート
    Public ReadOnly Property Tweet As String
        Get
            Return m_tweet
        End Get
    End Property

    Private m_dayText As String          '文字列日付
    Public ReadOnly Property DayText As String
        Get
            Return m_dayText
        End Get
    End Property

    Private m_dayNum As Long            '数値日付
    Public ReadOnly Property DayNum As Long
        Get
            Return m_dayNum
        End Get
    End Property

    ''' <summary>
    ''' 新しいインスタンスを展開する
    ''' </summary>
    ''' <param name="created_at">原文日付</param>
    ''' <param name="full_text">ツイート文字列</param>
    Public Sub New(ByVal created_at As String, ByVal full_text As String)

        Call MakeDate(created_at)

        Dim p As Integer = full_text.IndexOf("full_text")
        If p >= 0 Then
            ' Offset 14 skips the 9-character key plus five separator characters before the value.
            ' The next line then drops the last two characters, and it throws if fewer than two
            ' remain.
            Me.m_tweet = full_text.Substring(p + 14)
            Me.m_tweet = Me.m_tweet.Substring(0, Me.m_tweet.Length - 2)
        End If
    End Sub

    ''' <summary>
    ''' 日付文字列を変換
    ''' </summary>
    ''' <param name="created_at"></param>
    Private Sub MakeDate(ByVal created_at As String)
        ' From the key start, fixed offsets 15 to 41 read the weekday, month, day, hour, minute,
        ' second and year. They skip the zone field between the seconds and the year, so the time
        ' keeps the source's zone.
        Dim p As Integer = created_at.IndexOf("created_at")

        If p >= 0 Then
            Dim w As String = created_at.Substring(p + 15, 3)
            Dim m As String = created_at.Substring(p + 19, 3)
            Dim d As String = created_at.Substring(p + 23, 2)
            Dim h As String = created_at.Substring(p + 26, 2)
            Dim i As String = created_at.Substring(p + 29, 2)
            Dim s As String = created_at.Substring(p + 32, 2)
            Dim y As String = created_at.Substring(p + 41, 4)

            'week
            Select Case w
                Case "Mon" : w = "(月)"
                Case "Tue" : w = "(火)"
                Case "Wed" : w = "(水)"
                Case "Thu" : w = "(木)"
                Case "Fri" : w = "(金)"
                Case "Sat" : w = "(土)"
                Case "Sun" : w = "(日)"
            End Select

            'month
            Select Case m
                Case "Jan" : m = "01"
                Case "Feb" : m = "02"
                Case "Mar" : m = "03"
                Case "Apr" : m = "04"
                Case "May" : m = "05"
                Case "Jun" : m = "06"
                Case "Jul" : m = "07"
                Case "Aug" : m = "08"
                Case "Sep" : m = "09"
                Case "Oct" : m = "10"
                Case "Nov" : m = "11"
                Case "Dec" : m = "12"
            End Select

            '文字列の日付
            Me.m_dayText = y & "/" & m & "/" & d & " " & h & ":" & i & ":" & s
            '数値型の日付
            Me.m_dayNum = CLng(y & m & d & h & i & s)
        End If

    End Sub


End Class
