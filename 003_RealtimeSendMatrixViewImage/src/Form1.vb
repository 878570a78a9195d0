' Drives Origin through its automation interface from a Windows form, with the form acting as a
' live source of image data. Connecting opens a new Origin project and adds a 500 by 600 matrix of
' unsigned 16-bit integers that Origin shows as an image. Each send, from the Send Once button or
' from every timer tick, rebuilds the whole array and writes it into that matrix. The colormap
' buttons give either the matrix image or a plot from a layer named Graph1 the same blue-to-red
' scale. The other buttons stay disabled until connecting has set the shared Origin objects.
Imports Origin
Public Class Form1
    Dim m_pOrigin As Origin.IOApplication
    Dim m_mtxPage As Origin.MatrixPage
    Dim m_mtxSheet As Origin.MatrixSheet
    Dim m_mtxObj As Origin.MatrixObject
    Dim m_plot As Origin.DataPlot
    ''' <summary>
    ''' Counts every send, whether from the timer or the button; its parity picks which of the two
    ''' patterns SendData builds.
    ''' </summary>
    Dim m_nSendCount As Integer

    ''' <summary>
    ''' These sizes fix both the matrix shape in Origin and the array SendData builds, so the two
    ''' always match.
    ''' </summary>
    Private Const NUM_COLS As Integer = 600
    Private Const NUM_ROWS As Integer = 500
    Private Const NUM_COLORS As Integer = 256


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        EnableControls(False)
    End Sub

    ''' <summary>
    ''' The connect button is the inverse of the rest, so connecting succeeds at most once per form
    ''' and the data buttons never run before m_mtxObj exists.
    ''' </summary>
    Private Sub EnableControls(ByVal bConnected As Boolean)
        ButtonSendOnce.Enabled = bConnected
        ButtonSetColormap.Enabled = bConnected
        ButtonSetPlotColors.Enabled = bConnected
        ButtonStartStop.Enabled = bConnected
        ButtonConnectAndInit.Enabled = Not bConnected
    End Sub


    Private Sub ConnectAndPrepare()

        m_pOrigin = New Origin.ApplicationSI
        'create new project, close current one if neccessary
        m_pOrigin.NewProject()
        'show Origin
        m_pOrigin.Visible = Origin.MAINWND_VISIBLE.MAINWND_SHOW
        'Add a MatrixSheet page to the current project
        m_mtxPage = m_pOrigin.MatrixPages.Add()
        m_mtxSheet = m_pOrigin.FindMatrixSheet("")

        'set the col number to 600 and row count to 500 of matrix sheet
        m_mtxSheet.Cols = NUM_COLS
        m_mtxSheet.Rows = NUM_ROWS
        'Add a MatrixObject to present the image
        m_mtxObj = m_mtxSheet.MatrixObjects.Add()
        ' The 16-bit unsigned format holds every value SendData produces, which lies from 0 to
        ' 1098.
        m_mtxObj.DataFormat = COLDATAFORMAT.COL_DATAFORMAT_INTEGER16U

        ''show the MatrixSheet object as image
        m_mtxObj.ViewImage = True
        EnableControls(True)
    End Sub

    Private Sub ClickStartStop()

    End Sub
    Private Sub SendData()
        Dim i As Integer, j As Integer
        ' Rows come first, matching the Rows and Cols set on the sheet.
        Dim a(NUM_ROWS - 1, NUM_COLS - 1) As UInt16
        m_nSendCount = m_nSendCount + 1  'times of sent
        Dim n As Integer = m_nSendCount
        For i = 0 To NUM_ROWS - 1
            For j = 0 To NUM_COLS - 1
                Dim nValue As Integer
                ' With i up to 499 and j up to 599, the sum runs from 0 to 1098, the top of the
                ' colormap levels.
                nValue = i + j
                If n Mod 2 = 1 And i > 250 Then  'chessboard pattern
                    ' On odd sends, rows below row 250 are mirrored, so the image flips between
                    ' two frames; for example i=251, j=0 gives 251 on even sends and 847 on odd
                    ' ones.
                    nValue = 1098 - nValue
                End If
                a(i, j) = nValue
            Next
        Next

        ' The whole array is written in a single call, with both offsets at zero.
        m_mtxObj.SetData(a, 0, 0)
        TextBoxMessage.Text = n.ToString() & " .sending..."
    End Sub

    Private Function SetZColormap(ByRef colormap As Origin.ColorMap) As Boolean
        ' There are 257 boundaries for 256 colors, evenly spread from 0 to 1098; for example i=128
        ' gives 549.
        Dim lvls(NUM_COLORS) As Double
        Dim col(NUM_COLORS - 1) As Integer
        Dim i As Integer
        For i = 0 To NUM_COLORS Step 1
            lvls(i) = i * 1098 / NUM_COLORS
        Next i

        'create color array, in BGR format,low is blue, max is red
        Dim r As Integer, b As Integer
        For i = 0 To NUM_COLORS - 1
            ' Multiplying and dividing by 255 leaves r equal to i and b equal to 255-i, so color 0
            ' is pure blue and color 255 is pure red.
            r = i * 255 / 255    'scale
            b = (255 - i) * 255 / 255
            col(i) = RGB(r, 0, b)
        Next
        'now set colormap
        Return colormap.SetLevels(lvls, col)

    End Function
    Private Sub ButtonConnectAndInit_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonConnectAndInit.MouseClick
        ConnectAndPrepare()
    End Sub

    Private Sub ButtonStartStop_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonStartStop.MouseClick
        If myTimer.Enabled = False Then
            ' The combo box is editable, so its text is converted here on each start. Text that is
            ' no number of milliseconds above zero leaves the timer stopped, with a message.
            Try
                myTimer.Interval = Me.ComboBoxDelay.Text
            Catch ex As Exception
                TextBoxMessage.Text = "delay must be a number of ms above 0"
                Return
            End Try
            ' The caption changes only after a valid interval has been set, so the caption and the
            ' timer state stay in step.
            ButtonStartStop.Text = "Stop"
            myTimer.Start()

        Else
            ButtonStartStop.Text = "Start"
            myTimer.Stop()
        End If
    End Sub

    Private Sub myTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles myTimer.Tick
        ' The check keeps the tick from calling SetData before connecting has created the matrix.
        If m_mtxObj IsNot Nothing Then
            SendData()
        Else
            TextBoxMessage.Text = "m_mtxObj is null"
        End If
    End Sub

    Private Sub ButtonSetPlotColors_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSetPlotColors.MouseClick
        ' The first data plot of Graph1 is looked up once and kept; if no such layer exists, each
        ' click tries again.
        If m_plot Is Nothing Then
            ' get plot object to change the color settings
            Dim graph As Origin.GraphLayer
            graph = m_pOrigin.FindGraphLayer("Graph1")
            If graph IsNot Nothing Then
                m_plot = graph.DataPlots.Item(0)
            End If
        End If
        If m_plot Is Nothing Then
            TextBoxMessage.Text = "m_plot is null"
            Return
        End If
        If SetZColormap(m_plot.ColorMap) Then
            TextBoxMessage.Text = "set colormap done!"
        Else
            TextBoxMessage.Text = "set colormap failed"
        End If
    End Sub

    Private Sub ButtonSetColormap_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSetColormap.MouseClick
        If m_mtxObj Is Nothing Then
            TextBoxMessage.Text = "m_mtxObj is null"
            Return
        End If
        If Me.SetZColormap(m_mtxObj.ColorMap) Then
            TextBoxMessage.Text = "colormap done"
        Else
            TextBoxMessage.Text = "set colormap failed"
        End If
    End Sub

    Private Sub ButtonSendOnce_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSendOnce.MouseClick
        ' There is no null check here, because this button is only enabled after ConnectAndPrepare
        ' has set m_mtxObj.
        SendData()
    End Sub

End Class
