Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Origin
Imports Xunit

''' <summary>
''' Drives Form1 as My.Application makes it, on the Origin stand-in: its buttons raise MouseClick
''' and its timer ticks.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Main form built by the application's own startup code; xUnit constructs this class anew for
    ''' each test and disposes it afterwards.
    ''' </summary>
    Private ReadOnly form As Form

    Public Sub New()
        ' My.MyApplication's OnCreateMainForm sets MainForm to the default instance of Form1.
        Dim appType As Type = GetType(Realtime_Send_Matrix_View_Image.Form1).Assembly.GetType("Realtime_Send_Matrix_View_Image.My.MyApplication")
        ' Passing True lets Activator use a non-public parameterless constructor.
        Dim app As Object = Activator.CreateInstance(appType, True)
        appType.GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        form = CType(appType.GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app), Form)
        ' Showing the form raises its Load event before any test reads or clicks controls.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Function Control(ByVal name As String) As Control
        ' Searching all children finds controls inside nested containers; indexing (0) throws if
        ' no control has that name.
        Return form.Controls.Find(name, True)(0)
    End Function

    Private ReadOnly Property Message As String
        Get
            Return Control("TextBoxMessage").Text
        End Get
    End Property

    Private ReadOnly Property MyTimer As Timer
        Get
            ' The timer sits in a private field, so reflection reads it to check Enabled and
            ' Interval, and to fire Tick.
            Return CType(form.GetType().GetField("_myTimer", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), Timer)
        End Get
    End Property

    ''' <summary>
    ''' Clicks the button and gives what the Origin stand-in printed meanwhile.
    ''' </summary>
    Private Function Click(ByVal button As String) As String
        ' OnMouseClick is protected, so it is invoked by reflection to raise the MouseClick
        ' handlers, as a left single click at (5, 5).
        Return Printed(Sub() GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Control(button), New Object() {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)}))
    End Function

    Private Shared Function Printed(ByVal action As Action) As String
        ' Console output is redirected into a StringWriter only while the action runs.
        Dim console As TextWriter = System.Console.Out
        Dim writer As New StringWriter()
        System.Console.SetOut(writer)
        Try
            action()
        Finally
            ' Restoring in Finally keeps Console.Out intact when the invoked handler throws, which
            ' reflection surfaces as a TargetInvocationException.
            System.Console.SetOut(console)
        End Try
        Return writer.ToString()
    End Function

    <Fact>
    Public Sub ConnectPreparesTheWorkspace()
        ' Sending stays disabled until connect and init has run.
        Assert.False(Control("ButtonSendOnce").Enabled)
        Dim lines As String = Click("ButtonConnectAndInit")
        Assert.Contains("Origin: new project", lines)
        Assert.Contains("Origin: main window MAINWND_SHOW", lines)
        Assert.Contains("Origin: OPT_MATRIX page MBook1 created", lines)
        Assert.Contains("Origin: MBook1: matrix sheet set to 600 columns x 500 rows", lines)
        Assert.Contains("Origin: MBook1: matrix object MObj1 added", lines)
        For Each button As String In {"ButtonSendOnce", "ButtonSetColormap", "ButtonSetPlotColors", "ButtonStartStop"}
            Assert.True(Control(button).Enabled, button)
        Next
        Assert.False(Control("ButtonConnectAndInit").Enabled)
    End Sub

    <Fact>
    Public Sub SendDataOnceWritesTheRampMirroringTheLowerRowsOnOddSends()
        Click("ButtonConnectAndInit")
        Dim first As String = Click("ButtonSendOnce")
        Assert.Equal("1 .sending...", Message)
        ' The centre value is row plus column, 250+300=550; the far corner reads 0 on the first
        ' send.
        Assert.Contains("Origin: MBook1: matrix object MObj1 written, 500 x 600 from (0, 0), COL_DATAFORMAT_INTEGER16U, viewed as image: [0,0]=0 [250,300]=550 [499,599]=0", first)
        Dim second As String = Click("ButtonSendOnce")
        Assert.Equal("2 .sending...", Message)
        ' On the second send the same corner holds 499+599=1098, while the centre stays 550.
        Assert.Contains("[0,0]=0 [250,300]=550 [499,599]=1098", second)
    End Sub

    <Fact>
    Public Sub StartSendsEachIntervalUntilStop()
        Click("ButtonConnectAndInit")
        ' A non-numeric delay and a zero delay are both rejected, leaving the timer off and the
        ' button still reading Start.
        For Each delay As String In {"abc", "0"}
            Control("ComboBoxDelay").Text = delay
            Click("ButtonStartStop")
            Assert.False(MyTimer.Enabled, delay)
            Assert.Equal("Start", Control("ButtonStartStop").Text)
            Assert.Equal("delay must be a number of ms above 0", Message)
        Next
        Control("ComboBoxDelay").Text = "300"
        Click("ButtonStartStop")
        Assert.True(MyTimer.Enabled)
        Assert.Equal(300, MyTimer.Interval)
        Assert.Equal("Stop", Control("ButtonStartStop").Text)
        ' Invoking OnTick runs the Tick handler at once on this thread instead of waiting 300 ms.
        Dim sent As String = Printed(Sub() GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(MyTimer, New Object() {EventArgs.Empty}))
        Assert.Equal("1 .sending...", Message)
        Assert.Contains("matrix object MObj1 written, 500 x 600", sent)
        Click("ButtonStartStop")
        Assert.False(MyTimer.Enabled)
        Assert.Equal("Start", Control("ButtonStartStop").Text)
    End Sub

    <Fact>
    Public Sub SetMatrixColormapGivesLevelsFrom0To1098AndColorsFromBlueToRed()
        Click("ButtonConnectAndInit")
        Dim lines As String = Click("ButtonSetColormap")
        Assert.Equal("colormap done", Message)
        ' 257 level boundaries from 0 to 1098 bound 256 colour bands, running from pure blue to
        ' pure red.
        Assert.Contains("Origin: MBook1 MObj1: colormap set, 257 levels 0 to 1098, 256 colors RGB(0,0,255) to RGB(255,0,0)", lines)
    End Sub

    <Fact>
    Public Sub SetPlotColorsNeedsAPlotInGraph1()
        Click("ButtonConnectAndInit")
        Click("ButtonSetPlotColors")
        ' Graph1 has no plot yet, so the form reports a null plot.
        Assert.Equal("m_plot is null", Message)

        ' What a person would do in Origin: make graph Graph1 holding a plot.
        Dim origin As IOApplication = New ApplicationSI
        Dim book As String = origin.CreatePage(PAGETYPES.OPT_WORKSHEET, "Book1", "Origin", 0)
        origin.CreatePage(PAGETYPES.OPT_GRAPH, "Graph1", "Origin", 0)
        origin.FindGraphLayer("Graph1").DataPlots.Add(origin.FindWorksheet(book).NewDataRange(0, 0, -1, -1), PLOTTYPES.IDM_PLOT_LINE)

        Dim lines As String = Click("ButtonSetPlotColors")
        Assert.Equal("set colormap done!", Message)
        ' The plot takes its name from the worksheet and its column, Book1_B, and gets the same 0
        ' to 1098 levels as the matrix.
        Assert.Contains("Origin: Graph1 Book1_B: colormap set, 257 levels 0 to 1098", lines)
    End Sub

End Class
