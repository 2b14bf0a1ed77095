' Reads a tweet.js export line by line and keeps only the lines holding the "created_at" or
' "full_text" keys. It then checks that both kinds occur, that their counts match and that they
' alternate. Only when every check passes are the kept lines paired into TweetData objects in
' m_lstTweetData and BtnJikko enabled. The BtnJikko handler sorts that same list by DayNum, can
' drop retweets, formats the text and writes it to a file the user chooses, so a successful load
' must come first.
Imports System.IO

''' <summary>
''' m_lstTweetData is the only state the handlers share. It is replaced when a file is confirmed and
''' filled only after all checks pass, and BtnJikko_Click reorders it in place.
''' </summary>
Public Class FrmTweetExtractor

    ''' -----------------------------------------------------------------------------------------------------------------
    ''' 変数宣言
    ''' -----------------------------------------------------------------------------------------------------------------
    Private m_lstTweetData As New List(Of TweetData)

    ''' -----------------------------------------------------------------------------------------------------------------
    ''' イベント（初期表示）
    ''' -----------------------------------------------------------------------------------------------------------------
    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.ActiveControl = BtnOpen

    End Sub

    ''' -----------------------------------------------------------------------------------------------------------------
    ''' イベント（ボタンクリック）
    ''' -----------------------------------------------------------------------------------------------------------------
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click

        ' プログラムを終了します。
        Me.Close()

    End Sub

    ''' -----------------------------------------------------------------------------------------------------------------
    ''' イベント（ボタンクリック）
    ''' -----------------------------------------------------------------------------------------------------------------
    Private Sub BtnOpen_Click(sender As Object, e As EventArgs) Handles BtnOpen.Click

        ' Any exception while preparing the dialog, reading the file or pairing lines goes to the
        ' Catch below, which reports it and disables BtnJikko.
        Try

            ''----------------------------------------------------------------------------
            ''  変数の定義
            ''----------------------------------------------------------------------------
            Dim ofd As OpenFileDialog = New OpenFileDialog()
            ' Holds the matched lines of both kinds in file order, so after the checks each pair
            ' of neighbouring entries forms one tweet.
            Dim lstTweet As List(Of String)
            Dim CrecordNum As Integer
            Dim FrecordNum As Integer
            Dim bolFlgInput As Boolean
            Dim bolFlgFull As Boolean
            Dim bolFlgKogo As Boolean
            Dim strLoadData As String
            Dim strMessage As String

            ''----------------------------------------------------------------------------
            ''  処理
            ''----------------------------------------------------------------------------
            ''------------------------------------------------------------
            '' ファイル選択ダイアログの表示
            ''------------------------------------------------------------
            'OpenFileDialogクラスのインスタンスを作成
            '[ファイル名]に最初から表示されるファイル名を指定
            If LblSelectedFile.Text = "" Then
                ' Only the file name part is preset, and the folder comes from InitialDirectory
                ' below.
                ofd.FileName = ""
            Else
                ofd.FileName = Path.GetFileName(LblSelectedFile.Text)
            End If

            '[ファイルの種類]に表示される選択肢を指定する
            ofd.Filter = "js ファイル(*.js)|*.js"

            '[ファイルの種類]ではじめに選択されるものを指定する
            ofd.FilterIndex = 1

            '[ファイル名]に表示される初期表示するフォルダを指定する
            If LblSelectedFile.Text = "" Then
                ' With no earlier file, the dialog starts at the root of drive C.
                ofd.InitialDirectory = "C:\"
            Else
                ' On a later open, the dialog starts in the folder of the last file loaded.
                ofd.InitialDirectory = Path.GetDirectoryName(LblSelectedFile.Text)
            End If

            'タイトルを設定する
            ofd.Title = "読み込む tweet.js を選択してください"

            'ダイアログボックスを閉じる前に必ず現在のディレクトリを復元するようにする
            ofd.RestoreDirectory = True

            'ダイアログを表示する
            If ofd.ShowDialog() = DialogResult.OK Then

                ''------------------------------------------------------------
                '' 選択されたファイルが存在した場合、内容を読み込む
                ''------------------------------------------------------------
                ''----------------------
                '' 初期化
                ''----------------------
                LblSelectedFile.Text = ""
                ' The labels are cleared before reading, so an exception part way through leaves
                ' no counts or verdicts from the previous file.
                LblCreatedAt.Text = ""
                LblFullText.Text = ""
                LblKosuIcchi.Text = ""
                ' The colours are reset to blue here because red is set only below, when a check
                ' gives NG.
                LblKosuIcchi.ForeColor = Color.Blue
                LblKogoHantei.Text = ""
                LblKogoHantei.ForeColor = Color.Blue
                ' A new list is created as soon as a file is confirmed, so tweets from the
                ' previous file never mix with this one, even if this file later fails the checks.
                m_lstTweetData = New List(Of TweetData)

                ''----------------------
                '' 変数のセット
                ''----------------------
                lstTweet = New List(Of String)

                ''----------------------
                '' ファイル読み込み
                ''----------------------
                ' ファイル名をセット
                LblSelectedFile.Text = ofd.FileName

                ' ファイルの読み込み
                Using sr As New System.IO.StreamReader(ofd.FileName, System.Text.Encoding.GetEncoding("UTF-8"))

                    '--カウントの初期化
                    CrecordNum = 0
                    ' bolFlgInput means the last counted line was created_at, and bolFlgFull means
                    ' it was full_text. bolFlgKogo stays True until two lines of the same kind appear
                    ' in a row.
                    FrecordNum = 0
                    ' The flags are reset for each file, because they track only the kind of the
                    ' previous matched line within this read.
                    bolFlgInput = False
                    bolFlgFull = False
                    bolFlgKogo = True

                    ' 最後まで繰り返し
                    strLoadData = sr.ReadLine()
                    ' ReadLine returns Nothing at end of stream, which ends the loop. Each line is
                    ' matched by IndexOf on the quoted key followed by a space and a colon, so
                    ' other spacing does not count. A line holding both keys counts only as
                    ' created_at.
                    Do Until strLoadData Is Nothing

                        ' "created_at"の場合
                        If strLoadData.IndexOf("""created_at"" :") >= 0 Then

                            '--カウント
                            CrecordNum += 1

                            '--該当行を配列に格納
                            lstTweet.Add(strLoadData)

                            '--カウントの整合性をチェック
                            If CrecordNum = 1 And FrecordNum = 0 Then

                                ' The first matched line is created_at, so it starts the sequence
                                ' without any alternation test.
                                bolFlgInput = True

                            Else

                                ' カウントの整合性が取れていない場合
                                If bolFlgFull = False Then
                                    ' A created_at line that does not follow a full_text line
                                    ' breaks alternation. bolFlgKogo never returns to True for this
                                    ' file.
                                    bolFlgKogo = False
                                End If

                                ' Records that the last matched line was created_at, so the next
                                ' line passes only if it is full_text. For example, C,F,C passes,
                                ' but C,C sets bolFlgKogo False on the second C.
                                bolFlgInput = True
                                bolFlgFull = False

                            End If

                        ElseIf strLoadData.IndexOf("""full_text"" :") >= 0 Then

                            '--カウント
                            FrecordNum += 1

                            '--該当行を配列に格納
                            lstTweet.Add(strLoadData)

                            '--カウントの整合性をチェック
                            If CrecordNum = 0 And FrecordNum = 1 Then

                                ' The first matched line is full_text, so a file whose records
                                ' start with full_text is also accepted.
                                bolFlgFull = True

                            Else

                                ' カウントの整合性が取れていない場合
                                If bolFlgInput = False Then
                                    ' A full_text that does not follow a created_at, for example
                                    ' F,F, breaks alternation for the rest of the file.
                                    bolFlgKogo = False
                                End If

                                ' Records that the last matched line was full_text, so the next
                                ' created_at passes the test above.
                                bolFlgFull = True
                                bolFlgInput = False

                            End If

                        End If

                        ' 次の行を読み込み
                        strLoadData = sr.ReadLine()

                    Loop

                    ' カウントをラベルに表示
                    LblCreatedAt.Text = CrecordNum.ToString("#,##0")
                    ' The format adds group separators, for example 1234 shows as 1,234. Zero
                    ' shows as "0", which the data check below compares against.
                    LblFullText.Text = FrecordNum.ToString("#,##0")

                    '--個数一致のチェック
                    If CrecordNum = FrecordNum Then

                        ' Equal counts alone do not prove pairing. For example, C,C,F,F gives 2
                        ' and 2 but fails the alternation check.
                        LblKosuIcchi.Text = "OK"
                        LblKosuIcchi.ForeColor = Color.Blue

                    Else

                        LblKosuIcchi.Text = "NG"
                        LblKosuIcchi.ForeColor = Color.Red

                    End If

                    '--交互判定のチェック
                    If bolFlgKogo = True Then

                        ' OK only if no line of either kind ever followed a line of the same kind.
                        LblKogoHantei.Text = "OK"
                        LblKogoHantei.ForeColor = Color.Blue

                    Else

                        LblKogoHantei.Text = "NG"
                        LblKogoHantei.ForeColor = Color.Red

                    End If

                End Using

                ''------------------------------------------------------------
                '' データチェック
                ''------------------------------------------------------------
                If LblCreatedAt.Text = "0" Or LblFullText.Text = "0" Then

                    ' Only the first failing check is reported, in this order: no tweets, count
                    ' mismatch, then no alternation.
                    strMessage = "ツイートが見つかりません。"
                    MyMessage.ErrorMsg(strMessage)
                    BtnOpen.Focus()
                    ' Keeps BtnJikko off while m_lstTweetData is still the empty list created
                    ' above.
                    BtnJikko.Enabled = False

                ElseIf LblKosuIcchi.Text = "NG" Then

                    strMessage = "created_atとfull_textの個数が異なります。"
                    MyMessage.ErrorMsg(strMessage)
                    BtnOpen.Focus()
                    BtnJikko.Enabled = False

                ElseIf LblKogoHantei.Text = "NG" Then

                    strMessage = "created_atとfull_textが交互に並んでいません。"
                    MyMessage.ErrorMsg(strMessage)
                    BtnOpen.Focus()
                    BtnJikko.Enabled = False

                Else

                    ''------------------------------------------------------------
                    '' 格納
                    ''------------------------------------------------------------
                    For i As Integer = 0 To lstTweet.Count - 1 Step 2

                        '--"created_at"が先に来ます。
                        If lstTweet(i).IndexOf("""created_at"" :") >= 0 Then

                            '--（順序：created_at,full_text）
                            m_lstTweetData.Add(New TweetData(lstTweet(i), lstTweet(i + 1)))

                        Else

                            '--（順序：full_text,created_at）
                            m_lstTweetData.Add(New TweetData(lstTweet(i + 1), lstTweet(i)))

                        End If

                    Next

                    ' Reached only with equal counts and strict alternation, so lstTweet has an
                    ' even length and each step of two above takes one line of each kind. The Else
                    ' branch covers files that start with full_text, so the created_at line is
                    ' always passed to TweetData first.
                    BtnJikko.Enabled = True
                    BtnJikko.Focus()

                End If

            End If

        Catch ex As Exception

            ' The exception text is shown as is, and labels filled before the failure stay as they
            ' were.
            Dim strMessage As String = ex.Message
            MyMessage.ErrorMsg(strMessage)
            BtnOpen.Focus()
            BtnJikko.Enabled = False

        End Try

    End Sub

    ''' -----------------------------------------------------------------------------------------------------------------
    ''' イベント（ボタンクリック）
    ''' -----------------------------------------------------------------------------------------------------------------
    Private Sub BtnJikko_Click(sender As Object, e As EventArgs) Handles BtnJikko.Click

        ''----------------------------------------------------------------------------
        ''  変数の定義
        ''----------------------------------------------------------------------------
        Dim CntMax As Integer
        ' Built up by string concatenation, one entry per kept tweet.
        Dim strOutput As String
        Dim strMessage As String

        ''----------------------------------------------------------------------------
        ''  処理
        ''----------------------------------------------------------------------------
        ''------------------------------------------------------------
        '' データチェック
        ''------------------------------------------------------------
        If m_lstTweetData.Count = 0 Then

            ' Guards against running on an empty list.
            strMessage = "ツイートがありません。"
            MyMessage.ErrorMsg(strMessage)
            BtnOpen.Focus()

        Else

            ''------------------------------------------------------------
            ''  ソート順の指定
            ''------------------------------------------------------------
            ''--------------------------------------------------
            ''  初期化
            ''--------------------------------------------------
            CntMax = m_lstTweetData.Count - 1

            ''--------------------------------------------------
            ''  バブルソート実行
            ''--------------------------------------------------
            For j As Integer = 1 To CntMax

                ' Bubble sort. After pass j the last j positions hold their final items, so k
                ' stops at CntMax - j and k + 1 stays in range. With 3 tweets, CntMax is 2: pass 1
                ' compares (0,1) and (1,2), and pass 2 compares (0,1). With one tweet, the outer
                ' loop does not run. Equal DayNum values are never swapped, so ties keep file
                ' order.
                For k As Integer = 0 To CntMax - j

                    ' The radio button is read at each comparison. RdoOld gives ascending DayNum,
                    ' and any other choice gives descending.
                    If RdoOld.Checked = True Then

                        ' ラジオボタンが"古い順"の場合
                        If m_lstTweetData(k).DayNum > m_lstTweetData(k + 1).DayNum Then

                            ' 古くなる場合、入れ替え
                            Dim tmp_TweetData As TweetData = m_lstTweetData(k)
                            ' Swaps the two neighbours through tmp_TweetData, so no item is lost.
                            m_lstTweetData(k) = m_lstTweetData(k + 1)
                            m_lstTweetData(k + 1) = tmp_TweetData

                        End If

                    Else

                        ' ラジオボタンが"新しい順"の場合
                        If m_lstTweetData(k).DayNum < m_lstTweetData(k + 1).DayNum Then

                            ' 新しくなる場合、入れ替え
                            Dim tmp_TweetData As TweetData = m_lstTweetData(k)
                            ' Same swap as above, but for descending order.
                            m_lstTweetData(k) = m_lstTweetData(k + 1)
                            m_lstTweetData(k + 1) = tmp_TweetData

                        End If

                    End If

                Next

            Next

            ''------------------------------------------------------------
            ''  出力内容のフォーマット作成
            ''------------------------------------------------------------
            ''--------------------------------------------------
            ''  初期化
            ''--------------------------------------------------
            strOutput = ""

            ''--------------------------------------------------
            ''  フォーマット作成
            ''--------------------------------------------------
            For Each objData As TweetData In m_lstTweetData

                ' With the check box on, only tweets whose text begins with "RT " are dropped. A
                ' tweet with "RT " later in its text is kept. With the box off, every tweet is
                ' kept.
                If ChkRTJogai.Checked = False Or (ChkRTJogai.Checked = True And objData.Tweet.IndexOf("RT ") <> 0) Then

                    ' 日付の格納
                    If ChkOutputDay.Checked = True Then
                        ' Each entry is written as an optional date line, then the tweet text,
                        ' then a blank line that separates entries.
                        strOutput += objData.DayText & vbCrLf
                    End If

                    ' ツイートの格納
                    strOutput += objData.Tweet & vbCrLf

                    ' 改行を挿入
                    strOutput += vbCrLf

                End If

            Next

            ''------------------------------------------------------------
            ''  出力ファイル指定
            ''------------------------------------------------------------
            Dim sfd As SaveFileDialog = New SaveFileDialog()

            ' ファイル名をセット
            '[ファイル名]に最初から表示されるファイル名を指定
            If LblSelectedFile.Text = "" Then
                ' Not reached after a successful load, because loading always sets the label.
                sfd.FileName = ""
            Else
                ' The default name inserts "(2)" before the extension, so tweet.js becomes
                ' tweet(2).js in the same folder and the input is not offered for overwriting.
                sfd.FileName = Path.GetFileNameWithoutExtension(LblSelectedFile.Text) & "(2)" & Path.GetExtension(LblSelectedFile.Text)
            End If

            '[ファイルの種類]に表示される選択肢を指定する
            sfd.Filter = "すべてのファイル(*.*)|*.*"

            '[ファイルの種類]ではじめに選択されるものを指定する
            sfd.FilterIndex = 1

            '[ファイル名]に表示される初期表示するフォルダを指定する
            If LblSelectedFile.Text = "" Then
                ' Mirrors the open dialog, so saving starts where the source file was.
                sfd.InitialDirectory = "C:\"
            Else
                ' Saving starts in the folder of the file that was read.
                sfd.InitialDirectory = Path.GetDirectoryName(LblSelectedFile.Text)
            End If

            'タイトルを設定する
            sfd.Title = "保存するファイルを指定してください"

            'ダイアログボックスを閉じる前に必ず現在のディレクトリを復元するようにする
            sfd.RestoreDirectory = True

            '[保存]ボタンが押された時の判定
            If sfd.ShowDialog() = DialogResult.OK Then

                '書き込みファイルを開く
                Dim f As Stream = sfd.OpenFile()
                ' OpenFile opens the chosen file for writing, and the text is written only if a
                ' stream came back.
                If f IsNot Nothing Then

                    '開いたファイルに書き込む
                    Dim sw As New System.IO.StreamWriter(f, System.Text.Encoding.GetEncoding("UTF-8"))

                    ''--------------------------------------------------
                    '' データ書き込み
                    ''--------------------------------------------------
                    sw.Write(strOutput)
                    ' Closing the writer flushes its buffered text to the stream before f is
                    ' closed below.
                    sw.Close()

                    ' 後始末
                    f.Close()

                    ''--------------------------------------------------
                    '' 完了メッセージ
                    ''--------------------------------------------------
                    strMessage = "出力しました。"
                    ' The completion message is shown only after the text has been written and the
                    ' streams closed. Focus then moves to BtnExit.
                    MyMessage.KanryoMsg(strMessage)
                    BtnExit.Focus()

                End If

            End If

        End If

    End Sub

End Class
