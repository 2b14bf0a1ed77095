''' <summary>
''' Drives the main form through its real buttons and dialogs; xUnit makes a new instance per test,
''' so each test gets a freshly shown form that Dispose closes. Load and Run click the open and run
''' buttons, answer the windows that follow with a typed path and an OK, and return their captions,
''' while Label and Counts read the result labels back.
''' </summary>
Public Class FormTests
    Implements IDisposable

    Private ReadOnly form As New FrmTweetExtractor()

    Sub New()
        form.Show()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        form.Close()
    End Sub

    Private Function Label(name As String) As String
        Return form.Controls(name).Text
    End Function

    ' created_at count, full_text count, 個数一致, 交互判定
    Private ReadOnly Property Counts As String
        Get
            Return String.Join(" ", Label("LblCreatedAt"), Label("LblFullText"), Label("LblKosuIcchi"), Label("LblKogoHantei"))
        End Get
    End Property

    Private ReadOnly Property RunEnabled As Boolean
        Get
            Return form.Controls("BtnJikko").Enabled
        End Get
    End Property

    Private Function Load(file As String) As List(Of String)
        ' The file dialog gives the first caption; a message box follows only for a rejected file,
        ' so a clean load returns one caption.
        Return Click(form, "BtnOpen", PickFile(file), Press("OK"))
    End Function

    ''' <summary>Clicks 実行, saves beside the source under a new name and returns the saved text.</summary>
    Private Function Run() As String
        ' A random name beside the source means each save writes a new file.
        Dim saved As String = Path.Combine(Path.GetDirectoryName(Label("LblSelectedFile")), Path.GetRandomFileName())
        ' Skip(1) drops the save dialog's caption.
        Assert.Equal({"完了"}, Click(form, "BtnJikko", PickFile(saved), Press("OK")).Skip(1))
        Return File.ReadAllText(saved, Text.Encoding.UTF8)
    End Function

    <Fact>
    Sub LoadsSortsNewestFirstAndSavesWithoutRetweets()
        ' The dates are given out of order so that the sort shows in the output.
        Dim js As String = TweetJs(
            "Wed Oct 10 20:19:24 +0000 2018", "まんなか",
            "Mon Jan 01 09:05:00 +0000 2018", "oldest",
            "Sun Dec 30 23:59:59 +0000 2018", "RT @a: retweeted",
            "Tue Mar 05 08:00:01 +0000 2019", "newest")
        Assert.Equal(1, Load(js).Count)
        Assert.Equal(js, Label("LblSelectedFile"))
        ' The retweet is still counted here; it is only left out of the saved text.
        Assert.Equal("4 4 OK OK", Counts)
        Assert.True(RunEnabled)

        ' Each entry is date, text and a blank line, newest first, with the input's clock time
        ' kept.
        Assert.Equal("2019/03/05 08:00:01" & vbCrLf & "newest" & vbCrLf & vbCrLf &
                     "2018/10/10 20:19:24" & vbCrLf & "まんなか" & vbCrLf & vbCrLf &
                     "2018/01/01 09:05:00" & vbCrLf & "oldest" & vbCrLf & vbCrLf, Run())
        Assert.Equal("tweet(2).js", Suggested)
    End Sub

    <Fact>
    Sub RunOptionsChangeTheSavedText()
        Load(TweetJs(
            "Tue Mar 05 08:00:01 +0000 2019", "RT @b: rt",
            "Mon Jan 01 09:05:00 +0000 2018", "first",
            "Wed Oct 10 20:19:24 +0000 2018", "say RT please"))
        ' Oldest first; a text with RT in the middle is kept.
        DirectCast(form.Controls("RdoOld"), RadioButton).Checked = True
        Assert.Equal("2018/01/01 09:05:00" & vbCrLf & "first" & vbCrLf & vbCrLf &
                     "2018/10/10 20:19:24" & vbCrLf & "say RT please" & vbCrLf & vbCrLf, Run())

        ' Keeping retweets and dropping dates leaves just the text and a blank line for each
        ' entry.
        DirectCast(form.Controls("ChkRTJogai"), CheckBox).Checked = False
        DirectCast(form.Controls("ChkOutputDay"), CheckBox).Checked = False
        Assert.Equal("first" & vbCrLf & vbCrLf & "say RT please" & vbCrLf & vbCrLf & "RT @b: rt" & vbCrLf & vbCrLf, Run())
    End Sub

    <Fact>
    Sub BadFilesShowAnErrorAndDisableRun()
        ' full_text before created_at still pairs each text with its own date.
        Dim good As String = WriteJs({
            """full_text"" : ""later"",", """created_at"" : ""Tue Mar 05 08:00:01 +0000 2019"",",
            """full_text"" : ""earlier"",", """created_at"" : ""Mon Jan 01 09:05:00 +0000 2018"","})
        Dim jan As String = """created_at"" : ""Mon Jan 01 09:05:00 +0000 2018"","
        Dim bad As New Dictionary(Of String, String()) From {
            {"no tweets", {"window.YTD.tweet.part0 = [", "]"}},
            {"counts differ", {jan, """full_text"" : ""a"",", jan}},
            {"not alternating", {jan, jan, """full_text"" : ""a"",", """full_text"" : ""b"","}},
            {"too short", {"""created_at"" : ""Mon Jan"",", """full_text"" : ""a"","}}}
        Dim labels As New List(Of String)
        For Each item In bad
            ' Loading the good file first enables run, so the next check shows that the bad file
            ' turned it off.
            Assert.Equal(1, Load(good).Count)
            Assert.True(RunEnabled)
            Assert.Equal({"エラー"}, Load(WriteJs(item.Value)).Skip(1))
            Assert.False(RunEnabled, item.Key)
            labels.Add(Counts)
        Next
        ' Counts still show for a rejected file; the cut-off date is refused although both checks
        ' read OK.
        Assert.Equal({"0 0 OK OK", "2 1 NG OK", "2 2 OK NG", "1 1 OK OK"}, labels)

        Load(good)
        Assert.Equal("2019/03/05 08:00:01" & vbCrLf & "later" & vbCrLf & vbCrLf &
                     "2018/01/01 09:05:00" & vbCrLf & "earlier" & vbCrLf & vbCrLf, Run())
        ' Cancelling the dialog keeps the loaded file.
        Assert.Equal(1, Click(form, "BtnOpen", Press("Cancel")).Count)
        Assert.Equal("2 2 OK OK", Counts)
        Assert.True(RunEnabled)
    End Sub

    <Fact>
    Sub KakuninMsgReturnsTheClickedButton()
        Dim result As Integer
        Assert.Equal({"確認"}, Answering(Sub() result = MyMessage.KakuninMsg("よろしいですか？"), Press("Yes")))
        ' 6 is the value of DialogResult.Yes.
        Assert.Equal(6, result)
    End Sub

End Class
