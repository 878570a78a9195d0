/*
 * Tests the 3D scatter form through its buttons, text boxes and timer, and reads what each action
 * prints to the console to see what reached Origin. A class fixture connects once, on a separate
 * form, and keeps that output, so the first test can check the page setup that later connects
 * skip. Every test then gets its own shown form, which Dispose hides. Run swaps Console.Out around
 * an action. Private members are reached by reflection: the timer_AutoSend field, Timer.OnTick to
 * fire a tick at once, and Control.OnKeyPress to feed one key.
 */
using System;
using System.IO;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

namespace Origin3DScatter.Tests
{
    /// <summary>
    /// Drives Form3DScatter as Program makes it, on the Origin stand-in, which every test of this
    /// assembly shares as the one running Origin; the first connect is made by the fixture.
    /// </summary>
    public class Form3DScatterTests : IClassFixture<Form3DScatterTests.FirstConnect>, IDisposable
    {
        /// <summary>
        /// xUnit builds one instance of this for the whole class, before the first test instance,
        /// and passes it to each test's constructor.
        /// </summary>
        public class FirstConnect
        {
            public readonly string Printed;

            public FirstConnect()
            {
                // The connecting form itself is not kept; only its console output is.
                Printed = Run(() => Connected());
            }
        }

        private readonly FirstConnect first;
        /// <summary>
        /// xUnit makes a new class instance for every test, so each test starts with a fresh,
        /// unconnected form.
        /// </summary>
        private readonly Form3DScatter form = new Form3DScatter();

        public Form3DScatterTests(FirstConnect first)
        {
            this.first = first;
            // PerformClick only clicks a button that can be selected, and that needs a visible
            // form, so the form is shown before any test clicks.
            form.Show();
        }

        public void Dispose()
        {
            form.Hide();
        }

        /// <summary>
        /// Makes, shows and connects a form of its own, so the fixture's connect is the first one
        /// made on Origin.
        /// </summary>
        private static Form3DScatter Connected()
        {
            Form3DScatter form = new Form3DScatter();
            form.Show();
            Button(form, "button_Init").PerformClick();
            return form;
        }

        /// <summary>
        /// Searches nested containers too; indexing the empty result throws when no control has
        /// that name.
        /// </summary>
        private static Control Control(Form form, string name) => form.Controls.Find(name, true)[0];

        private static Button Button(Form form, string name) => (Button)Control(form, name);

        /// <summary>
        /// Everything the action writes to Console.Out comes back as one string. The finally
        /// restores the previous writer even when the action throws, so later output does not keep
        /// going into the capture.
        /// </summary>
        private static string Run(Action action)
        {
            TextWriter console = Console.Out;
            StringWriter printed = new StringWriter();
            Console.SetOut(printed);
            try
            {
                action();
            }
            finally
            {
                Console.SetOut(console);
            }
            return printed.ToString();
        }

        private static Timer TimerOf(Form form) =>
            (Timer)form.GetType().GetField("timer_AutoSend", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);

        private static void Tick(Form form)
        {
            // Calling the protected OnTick raises Tick at once. A test can then send one point
            // without waiting out the interval, whether the timer is enabled or not.
            typeof(Timer).GetMethod("OnTick", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(TimerOf(form), new object[] { EventArgs.Empty });
        }

        [Fact]
        public void ConnectPreparesPagesOnceAndFindsThemAfter()
        {
            // These lines come from the fixture's first connect: the main window is shown, a
            // worksheet gets three columns with C as Z, and a graph page gets one 3D scatter plot
            // and a z rescale.
            Assert.Contains("Origin: main window MAINWND_SHOW", first.Printed);
            Assert.Contains("Origin: OPT_WORKSHEET page ScatterData created", first.Printed);
            Assert.Contains("Origin: ScatterData: 3 columns", first.Printed);
            Assert.Contains("Origin: ScatterData: column C set to COLTYPE_Z", first.Printed);
            Assert.Contains("Origin: OPT_GRAPH page 3DScatterPlot created", first.Printed);
            Assert.Contains("Origin: 3DScatterPlot: plot ScatterData_C added, IDM_PLOT_3D_SCATTER", first.Printed);
            Assert.Contains("Origin: 3DScatterPlot: LabTalk layer.z.rescale=3", first.Printed);

            // A second connect on this test's form finds the pages: nothing is created or added,
            // yet the rescale still runs.
            string again = Run(() => Button(form, "button_Init").PerformClick());
            Assert.DoesNotContain("created", again);
            Assert.DoesNotContain("added", again);
            Assert.Contains("Origin: 3DScatterPlot: LabTalk layer.x.rescale=3", again);
            // Once connected, Start/Stop and Send Once are enabled and Init is disabled.
            Assert.True(Control(form, "button_StartStop").Enabled);
            Assert.True(Control(form, "button_SendOnce").Enabled);
            Assert.False(Control(form, "button_Init").Enabled);
        }

        [Fact]
        public void StartSendsARandomPointEachIntervalUntilStopAndGoesOn()
        {
            Button(form, "button_Init").PerformClick();
            // The delay box text becomes the timer interval in milliseconds, 200 here.
            Control(form, "comboBox_TimeDelay").Text = "200";
            Button(form, "button_StartStop").PerformClick();
            Assert.True(TimerOf(form).Enabled);
            Assert.Equal(200, TimerOf(form).Interval);
            Assert.Equal("Stop", Control(form, "button_StartStop").Text);

            // A tick prints "Origin: ScatterData: row N from column 0: x y z". Split on spaces,
            // this puts the row number at index 3 and the three values at 7, 8 and 9.
            string[] sent = Run(() => Tick(form)).Trim().Split(' ');
            // The sent point also shows in the X, Y and Z boxes, and each value lies in 0 to 32.
            string[] point = { Control(form, "InputX").Text, Control(form, "InputY").Text, Control(form, "InputZ").Text };
            Assert.Equal(point, new[] { sent[7], sent[8], sent[9] });
            foreach (string value in point)
                Assert.InRange(double.Parse(value), 0, 32);

            Button(form, "button_StartStop").PerformClick();
            Assert.False(TimerOf(form).Enabled);
            Assert.Equal("Start", Control(form, "button_StartStop").Text);

            // Restarting goes on from the next row: if the first tick wrote row 5, the tick after
            // the restart writes row 6.
            Button(form, "button_StartStop").PerformClick();
            string next = Run(() => Tick(form));
            Assert.Contains("Origin: ScatterData: row " + (int.Parse(sent[3]) + 1) + " from column 0: ", next);
            // Stops again so the timer is not left running.
            Button(form, "button_StartStop").PerformClick();
        }

        [Fact]
        public void SendOnceAppendsTheTypedPointWithAnEmptyBoxOrALoneDotAsZero()
        {
            Button(form, "button_Init").PerformClick();
            // An empty Y box is sent as 0, so 1.5, "" and 7 go out as "1.5 0 7".
            Control(form, "InputX").Text = "1.5";
            Control(form, "InputY").Text = "";
            Control(form, "InputZ").Text = "7";
            string sent = Run(() => Button(form, "button_SendOnce").PerformClick());
            Assert.Matches(@"^Origin: ScatterData: row \d+ from column 0: 1.5 0 7\s*$", sent);

            // A box that holds only a dot is sent as 0 too.
            Control(form, "InputX").Text = ".";
            sent = Run(() => Button(form, "button_SendOnce").PerformClick());
            Assert.Matches(@"^Origin: ScatterData: row \d+ from column 0: 0 0 7\s*$", sent);
        }

        [Theory]
        [InlineData("InputX")]
        [InlineData("InputY")]
        [InlineData("InputZ")]
        public void TypedKeysAreDigitsOneDotAndBackspace(string box)
        {
            TextBox input = (TextBox)Control(form, box);
            // Passes one key through the box's protected OnKeyPress and reports whether the form
            // set Handled, which keeps the key out of the box.
            Func<char, bool> dropped = key =>
            {
                KeyPressEventArgs e = new KeyPressEventArgs(key);
                typeof(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(input, new object[] { e });
                return e.Handled;
            };
            // With "12" in the box, a digit, backspace and a first dot pass, while a letter and a
            // minus are dropped.
            input.Text = "12";
            Assert.False(dropped('7'));
            Assert.False(dropped('\b'));
            Assert.False(dropped('.'));
            Assert.True(dropped('a'));
            Assert.True(dropped('-'));
            // Once the text holds a dot, a second dot is dropped.
            input.Text = "1.2";
            Assert.True(dropped('.'));
        }
    }
}
