/*
 * Tests MainForm through its buttons, text boxes and send timer, and reads the status box and the
 * console output that records what reached Origin. The constructor gives each test a fresh random
 * folder holding a three-row data file and a project file. It points ORIGIN_USER_FILES at that
 * folder, captures Console.Out and sets the interval to 0. Dispose restores the console and
 * deletes the folder. Ticks are fired by reflection through Timer.OnTick, so no test waits on real
 * time.
 */
using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

namespace FileReader.Tests
{
    /// <summary>
    /// Drives MainForm as Program makes it, on the Origin stand-in, with a data file and a stand-in
    /// project in a folder of its own that ORIGIN_USER_FILES names.
    /// </summary>
    public class MainFormTests : IDisposable
    {
        /// <summary>
        /// A random name under the temp folder keeps each test's files apart from the others'.
        /// </summary>
        private readonly string folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        private readonly string data;
        private readonly MainForm form = new MainForm();
        private readonly StringWriter printed = new StringWriter();
        private readonly TextWriter console = Console.Out;

        public MainFormTests()
        {
            Directory.CreateDirectory(folder);
            data = Path.Combine(folder, "xyz.txt");
            // Header 3 and 2: each row is a label and two numbers, and two rows make one send.
            File.WriteAllText(data, "3\t2\nt0\t0\t0.5\nt1\t1\t1.5\nt2\t2\t2.5\n");
            File.WriteAllText(Path.Combine(folder, "RealTimeRead.opj"), "Book1\n");
            // Environment variables are process-wide, so this names the current test's folder
            // until the next test sets its own.
            Environment.SetEnvironmentVariable("ORIGIN_USER_FILES", folder);
            // Console.Out is process-wide too, which is why Dispose puts the old writer back.
            Console.SetOut(printed);
            form.Show();
            Control("textBox_DataFile").Text = data;
            Control("textBox_Interval").Text = "0";
        }

        public void Dispose()
        {
            Console.SetOut(console);
            form.Hide();
            Directory.Delete(folder, true);
        }

        private Control Control(string name) => form.Controls.Find(name, true)[0];

        private string Status => Control("textBox_Status").Text;

        private Timer SendTimer => (Timer)typeof(MainForm).GetField("timer_SendData", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);

        private void Click(string button) => ((Button)Control(button)).PerformClick();

        /// <summary>
        /// Raises Tick at once through the protected OnTick, whether the timer is enabled or not.
        /// </summary>
        private void Tick() => typeof(Timer).GetMethod("OnTick", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(SendTimer, new object[] { EventArgs.Empty });

        [Theory]
        [InlineData(true, "attached to the running Origin")]
        [InlineData(false, "new Origin started")]
        public void StartSendsAChunkEachIntervalAndKeepsPollingAtTheEnd(bool existing, string connected)
        {
            ((CheckBox)Control("checkBox_ConnectExisting")).Checked = existing;
            // Start attaches to a running Origin or starts a new one, as the checkbox says. It
            // then shows the main window, loads the project from the user-files folder and clears
            // Book1's columns 0 and 1.
            Click("button_Start");
            Assert.Contains("Origin: " + connected, printed.ToString());
            Assert.Contains("Origin: main window MAINWND_SHOW", printed.ToString());
            Assert.Contains("Origin: project loaded: " + folder + Path.DirectorySeparatorChar + "RealTimeRead.opj", printed.ToString());
            Assert.Contains("Origin: Book1: columns 0 to 1 cleared", printed.ToString());
            Assert.True(SendTimer.Enabled);
            Assert.False(Control("button_Start").Enabled);
            Assert.False(Control("textBox_DataFile").Enabled);

            // The first tick sends two rows from row 0: labels to column 0 and numbers from column
            // 1 on. The status counts rows read and sends made.
            Tick();
            Assert.StartsWith("Rows Read: 2\r\nSend Count: 1\r\nTick Count = ", Status);
            Assert.Contains("Origin: Book1: row 0 from column 0: t0\nOrigin: Book1: row 1 from column 0: t1\nOrigin: Book1: row 0 from column 1: 0 0.5\nOrigin: Book1: row 1 from column 1: 1 1.5\n", printed.ToString());
            Tick();
            Assert.StartsWith("Rows Read: 1\r\nSend Count: 2", Status);
            // The third tick finds no whole row and reports the end of the file, yet the timer
            // stays enabled.
            Tick();
            Assert.Equal("End of data file reached.", Status);

            // After the append, the next tick writes the new row at row 3, after the three rows
            // sent so far.
            File.AppendAllText(data, "t3\t3\t3.5\n");
            Tick();
            Assert.StartsWith("Rows Read: 1\r\nSend Count: 3", Status);
            Assert.Contains("Origin: Book1: row 3 from column 1: 3 3.5", printed.ToString());
            Click("button_Stop");
        }

        [Fact]
        public void RowsOfAWrongWidthAreReportedAndStillSent()
        {
            File.AppendAllText(data, "t3\t3\n");
            Click("button_Start");
            Tick();
            string[] statuses = null;
            // The status box is set more than once within a tick, so this handler keeps every text
            // it takes, not just the last.
            Control("textBox_Status").TextChanged += (sender, e) => statuses = (statuses ?? new string[0]).Concat(new[] { Status }).ToArray();
            Tick();
            // The second tick reads t2 and the short row t3: the width message comes first, then
            // the normal status. Row t3 is still sent, with its missing number as 0.
            Assert.Equal("Unexpected number of data columns.", statuses[0]);
            Assert.StartsWith("Rows Read: 2\r\nSend Count: 2", Status);
            Assert.Contains("Origin: Book1: row 3 from column 1: 3 0", printed.ToString());
            Click("button_Stop");
        }

        [Fact]
        public void StopHaltsSendingAndStartBeginsAfresh()
        {
            Click("button_Start");
            Tick();
            Click("button_Stop");
            Assert.False(SendTimer.Enabled);
            Assert.True(Control("button_Start").Enabled);
            Assert.False(Control("button_Stop").Enabled);
            Assert.True(Control("textBox_DataFile").Enabled);
            Assert.True(Control("textBox_Interval").Enabled);

            // A second Start begins again: row 0 of the file, send count 1, and the same first
            // chunk at the end of the output.
            Click("button_Start");
            Tick();
            Assert.StartsWith("Rows Read: 2\r\nSend Count: 1", Status);
            Assert.EndsWith("Origin: Book1: row 0 from column 0: t0\nOrigin: Book1: row 1 from column 0: t1\nOrigin: Book1: row 0 from column 1: 0 0.5\nOrigin: Book1: row 1 from column 1: 1 1.5\n", printed.ToString());
            Click("button_Stop");
        }

        /// <summary>
        /// Each case breaks one input: no data file, a header that is not two numbers, a project
        /// not in the folder, a workbook the project lacks, or an empty interval.
        /// </summary>
        [Theory]
        [InlineData("missing.txt", "RealTimeRead.opj", "Book1", "0", "Data file does not exist.")]
        [InlineData("bad.txt", "RealTimeRead.opj", "Book1", "0", "Failed to open data file.")]
        [InlineData("xyz.txt", "NoSuch.opj", "Book1", "0", "Fail to load Origin project.")]
        [InlineData("xyz.txt", "RealTimeRead.opj", "Book2", "0", "Fail to find workbook specified")]
        [InlineData("xyz.txt", "RealTimeRead.opj", "Book1", "", "Sending interval must be a whole number of milliseconds.")]
        public void StartStopsWithAMessageWhereSomethingIsMissing(string dataFile, string project, string book, string interval, string message)
        {
            Control("textBox_Interval").Text = interval;
            // The header "three\tfive" is not two whole numbers, so bad.txt opens but the reader
            // is left closed.
            File.WriteAllText(Path.Combine(folder, "bad.txt"), "three\tfive\n");
            Control("textBox_DataFile").Text = Path.Combine(folder, dataFile);
            Control("textBox_ProjectName").Text = project;
            Control("textBox_TargetWorkbook").Text = book;
            Click("button_Start");
            Assert.StartsWith(message, Status);
            // After each failure the form is left ready to try again: no timer running, with Start
            // and the interval box enabled.
            Assert.False(SendTimer.Enabled);
            Assert.True(Control("button_Start").Enabled);
            Assert.True(Control("textBox_Interval").Enabled);
        }

        [Fact]
        public void SendingStopsByItselfAfter1000Sends()
        {
            // Header 2 and 1 gives one number a row and one row a send; with 1001 rows, data is
            // still left after the 1000th send.
            File.WriteAllText(data, "2\t1\n" + string.Concat(Enumerable.Range(0, 1001).Select(i => "t" + i + "\t" + i + "\n")));
            Click("button_Start");
            for (int i = 0; i < 1000; i++)
                Tick();
            Assert.StartsWith("Rows Read: 1\r\nSend Count: 1000", Status);
            // After 1000 sends the timer stops by itself even though a row is left, and Start is
            // enabled again.
            Assert.False(SendTimer.Enabled);
            Assert.True(Control("button_Start").Enabled);
        }
    }
}
