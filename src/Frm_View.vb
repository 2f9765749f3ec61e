' Hosts a DirectShow capture preview. A device dialog supplies a graph and an output pin, which
' are rendered, stored and run. The video window is shown either in this form's picture box or in
' Form1's, depending on Form1.eizou. The graph is held in mGrp and, through the same object, in
' mSmp, and both fields are set or cleared together. Snap copies the current frame into unmanaged
' memory and shows it in a new Frm_Image. Closing the form or picking another device stops and
' releases the graph first.
Imports System.Runtime.InteropServices

Public Class Frm_View

    Private mGrp As DirectShowDefine.IGraphBuilder      'フィルタグラフ
    Private mSmp As DirectShowDefine.ISampleGrabber     'サンプルグラバー

    Public kakunin As Integer


    Private Sub Frm_View_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Sends Trace output to the console; each load of this form adds another listener.
        Trace.Listeners.Add(New TextWriterTraceListener(Console.Out))
    End Sub

    Private Sub Frm_View_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ReleaseGraph()
    End Sub


    Private Sub Pic_View_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_View.Resize
        Try
            ' Re-points the video window after each resize, and any exception is discarded so
            ' resizing never shows an error.
            ViewSizeChange()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Btn_Device_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Device.Click
        SelectDevice()
    End Sub

    Private Sub Btn_Snap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Snap()
    End Sub

    '***************************************************************************
    'キャプチャデバイスの選択
    '***************************************************************************
    Private Sub SelectDevice()
        ' Any running graph is stopped and released before the dialog opens, so even a cancelled
        ' selection leaves no preview running.
        ReleaseGraph()

        Dim dlg As New Dlg_CaptureDevice
        If dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        'フィルタグラフの作成
        CreateGraph(dlg.Graph, dlg.Pin)
        ' CreateGraph leaves mGrp as Nothing when rendering fails, so the graph is run only after
        ' a successful build.
        If (mGrp Is Nothing) Then Exit Sub     'フィルター作成失敗

        Dim mc As DirectShowDefine.IMediaControl = mGrp
        ' The graph object is cast to IMediaControl to start streaming; the local is cleared at
        ' once because the field still holds the object.
        mc.Run()
        mc = Nothing
    End Sub


    '***************************************************************************
    'フィルタグラフの作成
    '***************************************************************************
    Private Sub CreateGraph(ByVal graph As DirectShowDefine.IGraphBuilder, ByVal pin As DirectShowDefine.IPin)
        Try
            ' Any nonzero HRESULT counts as failure, including success codes other than S_OK.
            Dim hr As Integer = graph.Render(pin)
            If (hr <> 0) Then Throw New DirectShowUtility.DirectShowException(hr, "フィルタグラフが作成できません。")
            ' Both fields refer to one COM object seen through two interfaces, and they are
            ' assigned only after Render succeeded.
            mSmp = graph
            mGrp = graph
            ViewSizeChange()
        Catch ex As Exception
            ' On failure the graph passed in is released here, so the caller must not use it
            ' afterwards.
            DirectShowUtility.ReleaseInstance(Of DirectShowDefine.IGraphBuilder)(graph)
            mGrp = Nothing
            mSmp = Nothing
            MsgBox(ex.Message)
        End Try
    End Sub


    '***************************************************************************
    'フィルターグラフの開放
    '***************************************************************************
    Public Sub ReleaseGraph()
        If (mGrp Is Nothing) Then Exit Sub

        Dim mc As DirectShowDefine.IMediaControl = mGrp
        ' Streaming is stopped before the graph object is released.
        mc.Stop()
        mc = Nothing

        DirectShowUtility.ReleaseInstance(Of DirectShowDefine.IGraphBuilder)(mGrp)
    End Sub
    Private Sub ViewSizeChange()
        If (mGrp Is Nothing) Then Exit Sub

        ' Form1.eizou chooses the target: 1 renders into Pic_View, 0 renders into
        ' Form1.PictureBox1 and hides this form, and any other value leaves the video window as it
        ' is.
        If Form1.eizou = 1 Then

            DirectShowUtility.SetVideoRenderer(mGrp, Pic_View, DirectShowUtility.RendererScale.KeepAspect)

        ElseIf Form1.eizou = 0 Then

            DirectShowUtility.SetVideoRenderer(mGrp, Form1.PictureBox1, DirectShowUtility.RendererScale.KeepAspect)
            Me.Visible = False

        End If
    End Sub



    '***************************************************************************
    '撮影処理
    '***************************************************************************
    Private Sub Snap()
        If (mGrp Is Nothing) Then Exit Sub
        If (mSmp Is Nothing) Then Exit Sub

        Dim pDib As IntPtr
        Dim nDib As Integer
        Try
            nDib = 0
            ' The first call passes a null pointer so that only the needed byte count is written
            ' to nDib; the second call fills a buffer of that size.
            Dim hr As Integer = mSmp.GetCurrentBuffer(nDib, IntPtr.Zero)
            If (hr <> 0) Then Throw New DirectShowUtility.DirectShowException(hr, "画像サイズが取得できません。")

            '領域の確保
            pDib = Marshal.AllocHGlobal(nDib)

            hr = mSmp.GetCurrentBuffer(nDib, pDib)
            If (hr <> 0) Then Throw New DirectShowUtility.DirectShowException(hr, "イメージが取得できません。")

            'ビデオのサイズを取得
            Dim sz As Size = DirectShowUtility.GetVideoSize(mGrp)

            'ビデオキャプチャーの表示
            Dim frm As New Frm_Image
            frm.DrawRGB24(pDib, sz)
            Dim day As Date = Now
            ' The title is a 17-digit timestamp with no separators: 4 digits of year, 2 each of
            ' month, day, hour, minute and second, then 3 of milliseconds.
            frm.Text = String.Format("{0:D4}{1:D2}{2:D2}{3:D2}{4:D2}{5:D2}{6:D3}", day.Year, day.Month, day.Day, day.Hour, day.Minute, day.Second, day.Millisecond)

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Freed also when the capture fails after the buffer was allocated.
            Marshal.FreeHGlobal(pDib)
        End Try
    End Sub



End Class
