''' <summary>
''' Checks that the closing-music worker completes exactly once near a programme's end when its box
''' is ticked, and not at all when it is unticked. Each case uses a fresh form.
''' </summary>
Public Class ClosingMusicTests

    Private Shared Function Runs(ByVal f As Form1, ByVal hotaru As Boolean) As Integer
        Dim count As Integer = 0
        UI(f, Sub()
                  f.hotaru2_CheckBox.Checked = hotaru
                  f.syuryou_music_time_TextBox.Text = "5"
                  ' Hooked before Connect so that a completion during the connection is still
                  ' counted.
                  AddHandler f.BackgroundWorker4.RunWorkerCompleted, Sub() count += 1
              End Sub)
        Connect(f, "lv910")
        WaitFor(Function() UI(f, Function() f.time_Label.Text).StartsWith("00:27:"))
        ' The pause after the clock reaches 00:27 gives a second run time to finish, so a repeat
        ' would push the count above one.
        Threading.Thread.Sleep(2500)
        Return count
    End Function

    <Fact>
    Public Sub NearTheEnd_ElapsedTimeShows_AndMusicStartsOnce()
        StartSite()
        Cookie("Firefox", "viewer-session")
        Dim f As Form1 = AppHost.Start()
        Try
            Assert.Equal(1, Runs(f, True))
        Finally
            AppHost.Stop(f)
        End Try
        f = AppHost.Start()
        Try
            Assert.Equal(0, Runs(f, False))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub
End Class
