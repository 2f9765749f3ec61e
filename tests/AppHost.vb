Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program as its own start does (My.MyApplication on a thread of its own) and gives
''' the tests its main window, the site's stand-in and the cookie file of the browser they choose.
''' </summary>
Public Module AppHost
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    Public Const Port As Integer = 18790
    Private site As Process
    Private thread As Thread

    ''' <summary>Runs the stand-in for the site once for the whole test run.</summary>
    Public Sub StartSite()
        If site IsNot Nothing Then Exit Sub
        site = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" {1}", Path.Combine(Folder, "Site.exe"), Port)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        site.StandardOutput.ReadLine()
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & Port)
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() site.Kill()
    End Sub

    ''' <summary>Writes the chosen browser's cookie file with the session of a user of site.xml.</summary>
    Public Sub Cookie(ByVal browser As String, ByVal session As String)
        Dim dir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".cookiegetter")
        Directory.CreateDirectory(dir)
        Dim file As String = Path.Combine(dir, browser & ".txt")
        If session Is Nothing Then
            IO.File.Delete(file)
        Else
            IO.File.WriteAllText(file, ".nicovideo.jp" & vbTab & "TRUE" & vbTab & "/" & vbTab & "FALSE" & vbTab & "0" & vbTab & "user_session" & vbTab & session & vbLf)
        End If
    End Sub

    ''' <summary>Starts the program and returns its main window once it is shown.</summary>
    Public Function Start() As Form1
        Global.My.MySettings.Default.Reset()
        Dim idle As New ManualResetEvent(False)
        thread = New Thread(Sub()
                                AddHandler Application.Idle, Sub() idle.Set()
                                Call New Global.My.MyApplication().Run(New String() {})
                            End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
        idle.WaitOne(15000)
        Return Application.OpenForms.OfType(Of Form1)().First()
    End Function

    ''' <summary>Closes the main window as the user does and waits for the program to end.</summary>
    Public Sub [Stop](ByVal f As Form1)
        For Each d As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot f).ToArray()
            UI(d, Sub() d.Close())
        Next
        UI(f, Sub() f.Close())
        thread.Join(10000)
    End Sub

    Public Sub UI(ByVal c As Control, ByVal action As Action)
        c.Invoke(action)
    End Sub

    Public Function UI(Of T)(ByVal c As Control, ByVal f As Func(Of T)) As T
        Return CType(c.Invoke(f), T)
    End Function

    Public Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 15)
        Dim limit As DateTime = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > limit Then Throw New TimeoutException("条件が満たされませんでした。")
            Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>Waits for a message box with the text and closes it; returns its text.</summary>
    Public Function CloseMessage(Optional ByVal seconds As Integer = 15) As String
        Dim box As Form = Nothing
        WaitFor(Function()
                    box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "MessageBoxForm" AndAlso x.Visible)
                    Return box IsNot Nothing
                End Function, seconds)
        Dim text As String = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
        box.Invoke(Sub() box.Close())
        Return text
    End Function
End Module
