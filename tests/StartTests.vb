''' <summary>
''' Runs the program's entry point with no arguments inside Answering, which treats the main form as
''' the first window that opens: the answer records it, checks the default control states and
''' presses its exit button, so the entry point returns.
''' </summary>
Public Class StartTests

    <Fact>
    Sub StartOpensTheMainFormAndExitEndsTheProgram()
        Dim shown As Form = Nothing
        Dim defaults As Boolean
        Dim entry As Reflection.MethodInfo = GetType(FrmTweetExtractor).Assembly.EntryPoint
        Dim captions = Answering(
            Sub() entry.Invoke(Nothing, New Object() {New String() {}}),
            Sub(main)
                shown = main
                defaults = Not main.Controls("BtnJikko").Enabled AndAlso
                    DirectCast(main.Controls("RdoNew"), RadioButton).Checked AndAlso
                    DirectCast(main.Controls("ChkOutputDay"), CheckBox).Checked AndAlso
                    DirectCast(main.Controls("ChkRTJogai"), CheckBox).Checked
                DirectCast(main.Controls("BtnExit"), Button).PerformClick()
            End Sub)
        Assert.IsType(Of FrmTweetExtractor)(shown)
        Assert.Equal({"Tweet Extractor v1.00"}, captions)
        Assert.True(defaults)
        ' The exit button left the form disposed, not merely hidden.
        Assert.True(shown.IsDisposed)
    End Sub

End Class
