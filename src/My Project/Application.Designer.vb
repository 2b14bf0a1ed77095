Namespace My

    Partial Friend Class MyApplication

        ' Names the main form that My.Application opens at start.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.TweetExtractor.FrmTweetExtractor
        End Sub

    End Class

End Namespace
