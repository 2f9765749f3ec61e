' Stand-in for the client of the separate text-to-speech program (BouyomiChan), a host program that
' is not rebuilt here. Each talk task is written as one line on standard output.
Namespace FNF.Utility

    Public Enum VoiceType
        [Default] = 0
        Female1 = 1
        Female2 = 2
        Male1 = 3
        Male2 = 4
        Imd1 = 5
        Robot1 = 6
        Machine1 = 7
        Machine2 = 8
    End Enum

    Public Class BouyomiChanClient
        Implements IDisposable

        Public Sub AddTalkTask(ByVal text As String)
            Console.Out.WriteLine("TalkTask text=" & text)
        End Sub

        Public Sub AddTalkTask(ByVal text As String, ByVal speed As Integer, ByVal tone As Integer, ByVal volume As Integer, ByVal voice As VoiceType)
            Console.Out.WriteLine(String.Format("TalkTask text={0} speed={1} tone={2} volume={3} voice={4}", text, speed, tone, volume, CInt(voice)))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Console.Out.Flush()
        End Sub
    End Class
End Namespace
