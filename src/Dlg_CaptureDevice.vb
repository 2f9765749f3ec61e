''' <summary>
''' Lets the user pick a capture device from DirectShowUtility's list and, on OK, builds that
''' device's graph and output pin. The caller reads the result through Graph and Pin once the dialog
''' returns OK. A failed build shows its message and leaves DialogResult unset, so the dialog stays
''' open.
''' </summary>
Public Class Dlg_CaptureDevice

    Private mGraph As DirectShowDefine.IGraphBuilder
    Private mPin As DirectShowDefine.IPin

    ''' <summary>The chosen device's filter graph, after OK.</summary>
    Public ReadOnly Property Graph() As DirectShowDefine.IGraphBuilder
        Get
            Return mGraph
        End Get
    End Property

    ''' <summary>The chosen device's output pin, after OK.</summary>
    Public ReadOnly Property Pin() As DirectShowDefine.IPin
        Get
            Return mPin
        End Get
    End Property

    Private Sub Dlg_CaptureDevice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListBox1.Items.AddRange(DirectShowUtility.CaptureDevices())
        ' With no device, nothing is selected and SelectedIndex stays -1, which OK then hands to
        ' CreateCaptureGraph.
        If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
    End Sub

    Private Sub Btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click
        Try
            DirectShowUtility.CreateCaptureGraph(ListBox1.SelectedIndex, mGraph, mPin)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
