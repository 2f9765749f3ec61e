''' <summary>
''' Checks the video window under broadcaster rights. After a capture device is chosen, the picture
''' box shows frames that change. Closing the window clears both the picture and the private mGrp
''' field, which is read by reflection.
''' </summary>
Public Class VideoTests

    <Fact>
    Public Sub VideoView_ShowsFramesAndReleasesGraphOnClose()
        StartSite()
        Cookie("Firefox", "owner-session")
        Dim f As Form1 = AppHost.Start()
        Try
            Connect(f, "lv600")
            ' Broadcaster rights are awaited before the video box is ticked.
            WaitFor(Function() UI(f, Function() f.unei_CheckBox.Enabled))
            UI(f, Sub() f.eizouhyouji_CheckBox.Checked = True)
            Dim view As Frm_View = OpenForms().OfType(Of Frm_View)().First()
            Dim d As Dlg_CaptureDevice = OpenDialog(Of Dlg_CaptureDevice)(f, Sub() view.Btn_Device.PerformClick())
            UI(d, Sub() d.Btn_OK.PerformClick())
            WaitFor(Function() UI(f, Function() view.Pic_View.Image IsNot Nothing))
            Dim first As Image = UI(f, Function() view.Pic_View.Image)
            ' A different Image object shows that frames keep arriving, not just one.
            WaitFor(Function() UI(f, Function() view.Pic_View.Image IsNot first))
            UI(f, Sub() view.Close())
            Assert.Null(GetType(Frm_View).GetField("mGrp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(view))
            Assert.Null(UI(f, Function() view.Pic_View.Image))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub
End Class
