using System;
using System.Windows.Forms;
using System.IO;
using System.Runtime.InteropServices;

namespace FileReader
{
    public partial class MainForm : Form
    {
        private const int           m_nSets = 1000;             // stop after this many sets
        private const int           m_nTimerInterval = 100;      // msec, TimerEvent interval
        private  Origin.IOApplication   m_pOrigin = null;       // Origin IOApplication Object
        private Origin.Worksheet    m_pWorksheet = null;        // the target worksheet
        private ulong               m_nSendCount = 0;           // total sends so far
        private int                 m_nSendInterval;            // milliseconds between sends
        private int                 m_nRows = 0;                // rows sent each time
        private int                 m_nCols = 0;                // columns sent each time
        private DateTime            m_dtLastSent;               // time of last send
        private DataFileReader      m_reader;

        /// <summary>
        /// CTor
        /// </summary>
        public MainForm()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Initializes the Origin App's output and project
        /// </summary>
        /// <returns></returns>
        private bool initOrigin()
        {
            string strProject = "";
            
            // Make Origin Visible
            m_pOrigin.Visible = Origin.MAINWND_VISIBLE.MAINWND_SHOW;

            // Construct project name
            getProjectName(ref strProject);

            // Load project
            if(false == m_pOrigin.Load(strProject, false))
            {
                this.ShowStatus("Fail to load Origin project.\r\n" + strProject );
                return false;
            }

            // Setup worksheet
            String sTarget = this.textBox_TargetWorkbook.Text;
            Origin.WorksheetPage pBook = (Origin.WorksheetPage)m_pOrigin.WorksheetPages[sTarget];
            if (null == pBook)
            {
                this.ShowStatus("Fail to find workbook specified\r\n" + sTarget);
                return false;
            }

            // Only the first sheet of the workbook is used.
            m_pWorksheet = (Origin.Worksheet)(pBook.Layers[0]);
            if (null == m_pWorksheet)
            {
                this.ShowStatus("Fail to get first worksheet in specified book.");
                return false;
            }

            // Clears data from any previous run so old rows don't remain.
            return this.setupWorksheet();
        }


        /// <summary>
        /// Exits the Origin app
        /// </summary>
        /// <returns></returns>
        private bool exitOrigin()
        {
            disconnectOrigin();
            // True once the Origin reference has been cleared.
            return (!(isConnected()));
        }


        /// <summary>
        /// Connects to Origin COM instance.
        /// Connects to existing instance, if the "connectExisting" is checked.
        /// Creates a new instance of Origin unless connectExisting is specified.
        /// </summary>
        /// <returns></returns>
        private bool connectToOrigin()
        {
            // first, check for existing connection
            this.disconnectOrigin();

            // On failure m_pOrigin stays null, so isConnected reports false.
            try
            {
                if (this.checkBox_ConnectExisting.Checked)
                {   // only connect if we already have a COM server
                    m_pOrigin = new Origin.ApplicationSIClass();
                }
                else
                {   // start new instance of origin
                    m_pOrigin = new Origin.ApplicationClass();
                }
            }
            catch (System.Exception ex)
            {
                string sMessage = "Fail to connect to Origin\r\n" + ex.Message;
                this.ShowStatus(sMessage);
            }
            return this.isConnected();
        }


        /// <summary>
        /// Ends the connection to Origin and releases the COM object.
        /// </summary>
        /// <returns></returns>
        private bool disconnectOrigin()
        {
            if (this.isConnected())
            {
                m_reader.Close();
                // All runtime references to the COM object are released. Clearing the field marks
                // the form as disconnected.
                Marshal.FinalReleaseComObject(m_pOrigin);
                m_pOrigin = null;
            }
            return true;
        }

        private bool isConnected()
        {
            return (null == m_pOrigin) ? false : true;
        }
        /// <summary>
        /// Prepares the target worksheet by clearing its data.
        /// </summary>
        /// <returns></returns>
        private bool setupWorksheet()
        {
            // initOrigin sets m_pWorksheet just before calling this.
            if (null == m_pWorksheet)
            {
                return false;
            }

            // clear all the data
            m_pWorksheet.ClearData(0, -1);

            return true;
        }

        /// <summary>
        /// Builds the project path from Origin's user files folder and the project name.
        /// </summary>
        /// <param name="strProject"></param>
        private void getProjectName(ref string strProject)
        {
            // The two strings are joined with no separator added.
            strProject = m_pOrigin.get_LTStr("%Y") + this.textBox_ProjectName.Text;
        }


        /// <summary>
        /// Utility function, sets the Status readonly textbox
        /// </summary>
        /// <param name="strMsg"></param>
        private void ShowStatus(string strMsg)
        {
            this.textBox_Status.Text = strMsg;
        }


        /// <summary>
        /// Starts 'sending' data by starting the timer
        /// </summary>
        private void startSending()
        {
            // Read once per run, before the inputs are disabled. The box is disabled while sending,
            // so the value stays fixed. Text that is no whole number stops the start here.
            if (!int.TryParse(this.textBox_Interval.Text, out m_nSendInterval))
            {
                this.ShowStatus("Sending interval must be a whole number of milliseconds.\r\n" + this.textBox_Interval.Text);
                m_reader.Close();
                return;
            }
            this.textBox_DataFile.Enabled=false;
            this.textBox_ProjectName.Enabled = false;
            this.textBox_TargetWorkbook.Enabled = false;
            this.textBox_Interval.Enabled = false;
            this.button_Start.Enabled = false;
            this.button_Stop.Enabled = true;

            // Starting from now makes the first send wait one full interval.
            m_dtLastSent = System.DateTime.Now;
            m_nSendCount = 0;

            // The timer only polls. The user interval is applied in the Tick handler.
            this.timer_SendData.Interval = m_nTimerInterval;
            this.timer_SendData.Start();
        }


        /// <summary>
        /// Stops the timer, which ends 'sending' of data.
        /// Updates UI.
        /// </summary>
        private void stopSending()
        {
            // The timer is stopped before the reader is closed, so no later tick reads from it.
            this.timer_SendData.Stop();

            this.textBox_DataFile.Enabled = true;
            this.textBox_ProjectName.Enabled = true;
            this.textBox_TargetWorkbook.Enabled = true;
            this.textBox_Interval.Enabled = true;
            this.button_Start.Enabled = true;
            this.button_Stop.Enabled = false;

            // Start creates a new reader each time, so this one is not reused.
            m_reader.Close();
        }


        /// <summary>
        /// Send one array to the origin worksheet.
        /// Format is one X column, and one Y column.
        /// </summary>
        /// <param name="dtCurrent"></param>
        private void sendData(System.DateTime dtCurrent)
        {
            // This is set before reading, so the interval counts from the start of this send. It
            // is also set when the end of file is hit, so retries keep the same pace.
            m_dtLastSent = dtCurrent;

            // start stopwatch
            Int32 nStart = Environment.TickCount & Int32.MaxValue;

            // prepare the data, X first then Y
            string[,] strX = new string[m_nRows, 1];
            // The first column goes as text and the rest as doubles, so Y has one column fewer
            // than the reader reports.
            double[,] dblY = new double[m_nRows, m_nCols-1];

            // get the next chunk of data
            int nRead = m_reader.ReadData(ref strX, ref dblY);
            // Zero rows leaves the send count unchanged and the timer running, so ReadData is
            // called again on each later interval.
            if(0 == nRead)
            {
                this.ShowStatus("End of data file reached.");
                return;
            }
            else if(0 > nRead)
            {
                this.ShowStatus("Unexpected number of data columns.");
                // A negative count still carries the number of rows read. Its magnitude is used
                // and the chunk is still sent.
                nRead = -nRead;
            }

            // for an incomplete chunk, reshape the arrays to match whatever was read
            if(nRead < m_nRows)
            {
                // assign smaller arrays with rows read
                string[,] strXRead = new string[nRead, 1];
                // Copy into arrays of exactly nRead rows. Otherwise the unfilled rows would be
                // sent as null strings and 0.0 values.
                double[,] dblYRead = new double[nRead, m_nCols - 1];
                for (int rr = 0; rr < nRead; rr++)
                {
                    strXRead[rr, 0] = strX[rr, 0];
                    for(int cc=0; cc<m_nCols-1; cc++)
                    {
                        dblYRead[rr, cc] = dblY[rr, cc];
                    }
                }
                // send X to column 0, then Y starting at column 1
                m_pWorksheet.SetData(strXRead, -1, 0);   // col 0
                m_pWorksheet.SetData(dblYRead, -1, 1);
            }
            else
            {
                // just send it
                m_pWorksheet.SetData(strX, -1, 0);
                m_pWorksheet.SetData(dblY, -1, 1);
            }

            // update count and status display
            m_nSendCount++;

            // stop stopwatch
            Int32 nStop = Environment.TickCount & Int32.MaxValue;
            // Milliseconds spent reading and sending this chunk, shown in the status.
            Int32 nTotalTicks = (nStop - nStart);

            // Update GUI
            string strMsg = string.Format("Rows Read: {0}\r\nSend Count: {1}\r\nTick Count = {2}",
                nRead, m_nSendCount, nTotalTicks);
            this.ShowStatus(strMsg);

            // see if we are done
            if (m_nSendCount >= m_nSets)
            {      
                // in this case we are done
                this.stopSending();
            }

        }

        #region EVENTHANDLERS

        /// <summary>
        /// Timer callback, gets called every m_nTimerInterval
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void timer_SendData_Tick(object sender, EventArgs e)
        {
            DateTime dtCurrent = System.DateTime.Now;

            // The timer ticks every m_nTimerInterval, so sends only happen on a tick at least
            // m_nSendInterval after the last one. For example, 250 ms with 100 ms ticks passes on
            // the third tick, about 300 ms apart.
            if(dtCurrent.Subtract(m_dtLastSent).TotalMilliseconds < m_nSendInterval)
            {   // not ready to send again
                return;
            }

            sendData(dtCurrent);
        }


        /// <summary>
        /// Window is closing, exit Origin
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void MainForm_FormClosed(object sender, FormClosedEventArgs e)
        {
            exitOrigin();
        }


        /// <summary>
        /// Starts the sending process, (only if Origin was able to initialize)
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void button_Start_Click(object sender, EventArgs e)
        {

            // check on data file
            String sDataFileName = this.textBox_DataFile.Text;
            m_reader = new DataFileReader(sDataFileName);
            if (null == m_reader)
            {
                this.ShowStatus("Failed to create DataFileReader.");
                return;
            }

            // dimension the data based on our known structure
            if(!(m_reader.IsOpen()))
            {
                // if exists, but wasn't opened, must have been badly formed
                if(File.Exists(sDataFileName))
                {
                    this.ShowStatus("Failed to open data file.\r\n" + sDataFileName);
                    return;
                }
                this.ShowStatus("Data file does not exist.\r\n" + sDataFileName);
                return;
            }
            // The chunk shape is fixed for the whole run from what the reader reports.
            m_nCols = m_reader.GetReadNumCols();
            m_nRows = m_reader.GetReadNumRows();

            // get Origin ready for data
            if(!this.isConnected() && (false == this.connectToOrigin()))
            {   
                // this also sets our COM instance
                this.ShowStatus("Failed to connect to Origin.");
                m_reader.Close();
                return;
            }
            // The project is reloaded and the sheet cleared on every Start.
            if(false==this.initOrigin())
            {
                m_reader.Close();
                return;
            }
            this.startSending();
        }


        /// <summary>
        /// Stop requested by user
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void button_Stop_Click(object sender, EventArgs e)
        {
            this.stopSending();
        }
        #endregion



    }
}
