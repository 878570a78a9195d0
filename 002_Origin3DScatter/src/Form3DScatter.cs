/*
 * Connects to a running Origin instance over COM, prepares a three-column worksheet and a 3D graph
 * layer holding a 3D scatter plot over that worksheet, then appends X/Y/Z rows to the worksheet.
 * Rows come either from the three text boxes (Send Once) or from a timer that generates random
 * points. The connect handler fills the Origin, worksheet, layer and plot fields that every send
 * path uses. The send buttons stay disabled until that handler succeeds, so no send can run before
 * setup. Closing the form releases the Origin COM reference.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using System.Runtime.InteropServices;

using Origin;

namespace Origin3DScatter
{
    public class Form3DScatter : System.Windows.Forms.Form
    {
        /// <summary>
        /// Last randomly generated point; only the timer tick writes these, Send Once reads the
        /// text boxes instead.
        /// </summary>
        private double m_dX, m_dY, m_dZ; // data
        /// <summary>
        /// Null until the connect button succeeds; cleared again when the form closes.
        /// </summary>
        private ApplicationSI m_pOrigin; // Origin application
        private Worksheet m_pWorksheet; // the data
        private GraphLayer m_pGraphLayer; // layer
        private DataPlot m_pDataPlot; // plot in the layer
        /// <summary>
        /// Created only after the pages are prepared, and the timer can only be started after that,
        /// so the tick never sees it null.
        /// </summary>
        private Random rnd; // random number generator

        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.Button button_Init;
        private System.Windows.Forms.GroupBox SendDataToOrigin;
        private System.Windows.Forms.TextBox InputX;
        private System.Windows.Forms.Label label_Z;
        private System.Windows.Forms.Label label_Y;
        private System.Windows.Forms.Label label_X;
        private System.Windows.Forms.TextBox InputZ;
        private System.Windows.Forms.TextBox InputY;
        private System.Windows.Forms.Label label_Message;
        private System.Windows.Forms.TextBox textBox_Message;
        /// <summary>
        /// Created on the components container, so Dispose(true) also disposes this timer.
        /// </summary>
        private System.Windows.Forms.Timer timer_AutoSend;
        private System.Windows.Forms.ComboBox comboBox_TimeDelay;
        private System.Windows.Forms.Button button_StartStop;
        private System.Windows.Forms.Button button_SendOnce;
        private System.Windows.Forms.Label label_Time_Delay;

        #region UI
        // UI code

        // Constructor
        public Form3DScatter()
        {
            //
            // Required for Windows Form Designer support
            //
            InitializeComponent();
        }

        /// <summary>
        /// Meant to run once, since success disables the connect button. If no Origin instance
        /// answers, or the pages can't be prepared, it returns before enabling the controls.
        /// </summary>
        private void button_Init_Click(object sender, System.EventArgs e)
        {
            // connect to Origin
            try
            {
                // try to connect to an existing Origin instance
                m_pOrigin = new ApplicationSIClass();
            }
            catch(Exception ex)
            {
                string strMsg = "Failed to connect to an existing Origin instance.\n" + ex.Message;
                System.Windows.Forms.MessageBox.Show(strMsg, "Error");
                return;
            }

            // set Origin visible (just in case, it is not by default)
            m_pOrigin.Visible = Origin.MAINWND_VISIBLE.MAINWND_SHOW;

            // prepare pages for plotting
            try
            {
                string strName;

                // Get the name of the workbook
                strName = "ScatterData";
                // If the workbook exists, strName stays as given; otherwise the name CreatePage
                // returns is kept, and the lookup below uses that returned name rather than
                // assuming the requested one.
                if((m_pWorksheet = m_pOrigin.FindWorksheet(strName)) == null) 
                    strName = m_pOrigin.CreatePage((int)PAGETYPES.OPT_WORKSHEET, strName, "Origin", 2);

                // get the first layer of the workbook
                // We will keep only the layer 0
                m_pWorksheet = (Worksheet)m_pOrigin.WorksheetPages[strName].Layers[0];

                // set col count to 3
                m_pWorksheet.Cols = 3;

                // explicitly set the columns types for plotting
                Column X = m_pWorksheet.Columns[0];
                // Column roles are set on every connect, so an existing workbook with other types
                // is forced into X, Y, Z order, matching the column order of the rows sent later.
                X.Type = COLTYPES.COLTYPE_X;

                Column Y = m_pWorksheet.Columns[1];
                Y.Type = COLTYPES.COLTYPE_Y;

                Column Z = m_pWorksheet.Columns[2];
                Z.Type = COLTYPES.COLTYPE_Z;

                // Get the graph name
                strName = "3DScatterPlot";
                // Same find-or-create pattern as the workbook: the graph page is looked up by the
                // name CreatePage returned when it had to be created.
                if((m_pGraphLayer = m_pOrigin.FindGraphLayer(strName)) == null) 
                    strName = m_pOrigin.CreatePage((int)PAGETYPES.OPT_GRAPH, strName, "3D", 2);

                // get the first layer of the page
                m_pGraphLayer = (GraphLayer)m_pOrigin.GraphPages[strName].Layers[0];

                // data range covering all columns and rows of the worksheet
                DataRange Range = m_pWorksheet.NewDataRange(0, 0, -1, -1);

                // try to retrieve the plot from the layer
                string strPlot = "ScatterData_C";
                // Reusing a plot already in the layer keeps a graph left over in the Origin
                // session from getting a second scatter plot over the same data.
                if((m_pDataPlot = m_pGraphLayer.DataPlots[strPlot]) == null)
                {
                    // if not, create a new one
                    m_pDataPlot = m_pGraphLayer.DataPlots.Add(Range, PLOTTYPES.IDM_PLOT_3D_SCATTER);
                }

                // set the axes scales and flags to "auto"
                m_pGraphLayer.Execute("layer.x.rescale=3");
                m_pGraphLayer.Execute("layer.y.rescale=3");
                m_pGraphLayer.Execute("layer.z.rescale=3");
            }
            catch(Exception ex)
            {
                string strMsg = "Failed to prepare pages for plotting.\n" + ex.Message;
                System.Windows.Forms.MessageBox.Show(strMsg, "Error");
                return;
            }

            // Reached only when connection and page setup both succeeded; each failure above
            // returns before this point, leaving the send buttons disabled.
            rnd = new Random(); // initialize random number generator

            // make sure the timer is stopped
            timer_AutoSend.Enabled = false;
            textBox_Message.Text = "Click \"Start\" to send auto generated data and update the plot.";
            enableControls(true);
        }

        /// <summary>
        /// The connect button and the two send buttons are always in opposite states, so connecting
        /// can't be repeated and sending can't happen before connecting.
        /// </summary>
        private void enableControls(bool bConnected)
        {
            button_StartStop.Enabled = bConnected;
            button_SendOnce.Enabled = bConnected;
            button_Init.Enabled = !bConnected;
        }

        private void button_StartStop_Click(object sender, System.EventArgs e)
        {
            // The timer's Enabled flag is the only record of whether auto-sending is running;
            // Start and Stop below change it.
            if(timer_AutoSend.Enabled == true)
            {
                button_StartStop.Text = "Start";
                timer_AutoSend.Stop();
                textBox_Message.Text = "Click \"Start\" to continue sending data.";
            }
            else
            {
                // setup timer interval according to GUI combobox; it must be a whole number of
                // milliseconds above zero, else the timer stays stopped
                int nDelay;
                // For example "500" gives a 500 ms interval, while "abc", "0" or "-5" show the
                // message and return with the button still reading "Start".
                if(!Int32.TryParse(comboBox_TimeDelay.Text, out nDelay) || nDelay <= 0)
                {
                    textBox_Message.Text = "Time delay must be a whole number of milliseconds above 0.";
                    return;
                }
                button_StartStop.Text = "Stop";
                timer_AutoSend.Interval = nDelay;
                timer_AutoSend.Start();
                textBox_Message.Text = "Click \"Stop\" to stop sending data.";
            }
        }

        /// <summary>
        /// NextDouble is in [0, 1), so with 40 worksheet rows each coordinate falls in [0, 40);
        /// with 0 rows every coordinate is 0.
        /// </summary>
        private void timer_AutoSend_Tick(object sender, System.EventArgs e)
        {
            // generate random data scaled by the worksheet's row count
            int nPoints = m_pWorksheet.Rows;
            m_dX = rnd.NextDouble()*nPoints;
            m_dY = rnd.NextDouble()*nPoints;
            m_dZ = rnd.NextDouble()*nPoints;

            // set input text boxes
            InputX.Text = m_dX.ToString();
            // The boxes show the generated point, so pressing Send Once afterwards sends the same
            // values again as a new row.
            InputY.Text = m_dY.ToString();
            InputZ.Text = m_dZ.ToString();

            // array to point to the needed data
            double[,] data = new double[1, 3];
            // A single row whose three cells line up with the X, Y and Z columns typed during
            // setup.
            data[0, 0] = m_dX;
            data[0, 1] = m_dY;
            data[0, 2] = m_dZ;

            // send data to Origin Object model - add the data in the next available row
            m_pWorksheet.SetData(data, -1, 0); // add to the first empty row
        }

        /// <summary>
        /// Reads the current box contents: "" and "." give 0.0, and "2.5" gives 2.5; the row is
        /// appended after the existing data, just as in the timer path.
        /// </summary>
        private void button_SendOnce_Click(object sender, System.EventArgs e)
        {
            // array to point to the needed data
            double[,] data = new double[1, 3];

            string strX = InputX.Text;
            string strY = InputY.Text;
            string strZ = InputZ.Text;

            // an empty box, or one with just the dot that the key filters let through, counts as 0
            data[0, 0] = strX.Length == 0 || strX == "." ? 0.0 : Double.Parse(strX);
            data[0, 1] = strY.Length == 0 || strY == "." ? 0.0 : Double.Parse(strY);
            data[0, 2] = strZ.Length == 0 || strZ == "." ? 0.0 : Double.Parse(strZ);

            // send data to Origin Object model
            m_pWorksheet.SetData(data, -1, 0); // add to the first empty row
        }

        /// <summary>
        /// Runs before any click, so the send buttons start disabled and m_pWorksheet can't be used
        /// while still null.
        /// </summary>
        private void Form3DScatter_Load(object sender, System.EventArgs e)
        {
            textBox_Message.Text = "Click \"Connect to Origin and Prepare Pages\" to connect to an existing " +
                                    "instance of Origin and to create the pages for plotting.";
            enableControls(false);
        }
        #endregion

        #region Numeric input filters
        /// <summary>
        /// Accepts only digits, '.', and backspace (char 8); setting Handled drops any other key,
        /// so a minus sign can't be typed. A second '.' is dropped too, for example typing '.' into
        /// "3.1" does nothing.
        /// </summary>
        private void InputX_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
        {
            if((e.KeyChar < '0' || e.KeyChar > '9') && e.KeyChar != '.' && e.KeyChar != 8)
            {
                e.Handled = true;
                return;
            }

            // filter out double dot
            if(e.KeyChar == '.')
            {
                string strX = InputX.Text;
                if(strX.Contains(".") == true)
                    e.Handled = true;
            }
        }

        /// <summary>
        /// Same rules as the X filter, checking the Y box's own text for an existing dot.
        /// </summary>
        private void InputY_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
        {
            if((e.KeyChar < '0' || e.KeyChar > '9') && e.KeyChar != '.' && e.KeyChar != 8)
            {
                e.Handled = true;
                return;
            }

            // filter out double dot
            if(e.KeyChar == '.')
            {
                string strY = InputY.Text;
                if(strY.Contains(".") == true)
                    e.Handled = true;
            }
        }

        /// <summary>
        /// Same rules as the X filter, checking the Z box's own text for an existing dot.
        /// </summary>
        private void InputZ_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
        {
            if((e.KeyChar < '0' || e.KeyChar > '9') && e.KeyChar != '.' && e.KeyChar != 8)
            {
                e.Handled = true;
                return;
            }

            // filter out double dot
            if(e.KeyChar == '.')
            {
                string strZ = InputZ.Text;
                if(strZ.Contains(".") == true)
                    e.Handled = true;
            }
        }

        #endregion

        /// <summary>
        /// Only a connect attempt that got past the COM call sets m_pOrigin, so closing before
        /// connecting skips the release.
        /// </summary>
        private void Form3DScatter_FormClosed(object sender, System.Windows.Forms.FormClosedEventArgs e)
        {
            // release Origin
            if(m_pOrigin != null)
            {
                // release the COM reference to Origin, then clear the field so it is
                // not released twice
                Marshal.FinalReleaseComObject(m_pOrigin);
                m_pOrigin = null;
            }
        }

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // components only holds the timer here; form controls are disposed by the base class.
            if(disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code
        /// <summary>
        /// Designer layout and wiring: it attaches every click, key, tick, load and close handler
        /// used above. It also sets the delay combo box to a default text of "500" with preset
        /// choices from 100 to 5000 ms.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.button_Init = new System.Windows.Forms.Button();
            this.SendDataToOrigin = new System.Windows.Forms.GroupBox();
            this.InputZ = new System.Windows.Forms.TextBox();
            this.InputY = new System.Windows.Forms.TextBox();
            this.InputX = new System.Windows.Forms.TextBox();
            this.label_Z = new System.Windows.Forms.Label();
            this.label_Y = new System.Windows.Forms.Label();
            this.label_X = new System.Windows.Forms.Label();
            this.label_Message = new System.Windows.Forms.Label();
            this.textBox_Message = new System.Windows.Forms.TextBox();
            this.timer_AutoSend = new System.Windows.Forms.Timer(this.components);
            this.label_Time_Delay = new System.Windows.Forms.Label();
            this.comboBox_TimeDelay = new System.Windows.Forms.ComboBox();
            this.button_StartStop = new System.Windows.Forms.Button();
            this.button_SendOnce = new System.Windows.Forms.Button();
            this.SendDataToOrigin.SuspendLayout();
            this.SuspendLayout();
            // 
            // button_Init
            // 
            this.button_Init.Location = new System.Drawing.Point(10, 8);
            this.button_Init.Name = "button_Init";
            this.button_Init.Size = new System.Drawing.Size(309, 35);
            this.button_Init.TabIndex = 0;
            this.button_Init.Text = "Connect to Origin and Prepare Pages";
            this.button_Init.UseVisualStyleBackColor = true;
            this.button_Init.Click += new System.EventHandler(this.button_Init_Click);
            // 
            // SendDataToOrigin
            // 
            this.SendDataToOrigin.Controls.Add(this.comboBox_TimeDelay);
            this.SendDataToOrigin.Controls.Add(this.button_StartStop);
            this.SendDataToOrigin.Controls.Add(this.button_SendOnce);
            this.SendDataToOrigin.Controls.Add(this.label_Time_Delay);
            this.SendDataToOrigin.Controls.Add(this.InputZ);
            this.SendDataToOrigin.Controls.Add(this.InputY);
            this.SendDataToOrigin.Controls.Add(this.InputX);
            this.SendDataToOrigin.Controls.Add(this.label_Z);
            this.SendDataToOrigin.Controls.Add(this.label_Y);
            this.SendDataToOrigin.Controls.Add(this.label_X);
            this.SendDataToOrigin.Location = new System.Drawing.Point(10, 52);
            this.SendDataToOrigin.Name = "SendDataToOrigin";
            this.SendDataToOrigin.Size = new System.Drawing.Size(309, 154);
            this.SendDataToOrigin.TabIndex = 1;
            this.SendDataToOrigin.TabStop = false;
            this.SendDataToOrigin.Text = "Send Data to Origin";
            // 
            // InputZ
            // 
            this.InputZ.Location = new System.Drawing.Point(33, 58);
            this.InputZ.Name = "InputZ";
            this.InputZ.Size = new System.Drawing.Size(160, 20);
            this.InputZ.TabIndex = 3;
            this.InputZ.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.InputZ_KeyPress);
            // 
            // InputY
            // 
            this.InputY.Location = new System.Drawing.Point(33, 90);
            this.InputY.Name = "InputY";
            this.InputY.Size = new System.Drawing.Size(160, 20);
            this.InputY.TabIndex = 3;
            this.InputY.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.InputY_KeyPress);
            // 
            // InputX
            // 
            this.InputX.BackColor = System.Drawing.SystemColors.Control;
            this.InputX.Location = new System.Drawing.Point(33, 26);
            this.InputX.Name = "InputX";
            this.InputX.Size = new System.Drawing.Size(160, 20);
            this.InputX.TabIndex = 3;
            this.InputX.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.InputX_KeyPress);
            // 
            // label_Z
            // 
            this.label_Z.AutoSize = true;
            this.label_Z.Location = new System.Drawing.Point(10, 61);
            this.label_Z.Name = "label_Z";
            this.label_Z.Size = new System.Drawing.Size(17, 13);
            this.label_Z.TabIndex = 2;
            this.label_Z.Text = "Z:";
            // 
            // label_Y
            // 
            this.label_Y.AutoSize = true;
            this.label_Y.Location = new System.Drawing.Point(10, 93);
            this.label_Y.Name = "label_Y";
            this.label_Y.Size = new System.Drawing.Size(17, 13);
            this.label_Y.TabIndex = 1;
            this.label_Y.Text = "Y:";
            // 
            // label_X
            // 
            this.label_X.AutoSize = true;
            this.label_X.Location = new System.Drawing.Point(10, 29);
            this.label_X.Name = "label_X";
            this.label_X.Size = new System.Drawing.Size(17, 13);
            this.label_X.TabIndex = 0;
            this.label_X.Text = "X:";
            // 
            // label_Message
            // 
            this.label_Message.AutoSize = true;
            this.label_Message.Location = new System.Drawing.Point(10, 215);
            this.label_Message.Name = "label_Message";
            this.label_Message.Size = new System.Drawing.Size(53, 13);
            this.label_Message.TabIndex = 2;
            this.label_Message.Text = "Message:";
            // 
            // textBox_Message
            // 
            this.textBox_Message.Location = new System.Drawing.Point(10, 231);
            this.textBox_Message.Multiline = true;
            this.textBox_Message.Name = "textBox_Message";
            this.textBox_Message.ReadOnly = true;
            this.textBox_Message.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.textBox_Message.Size = new System.Drawing.Size(309, 59);
            this.textBox_Message.TabIndex = 3;
            // 
            // timer_AutoSend
            // 
            this.timer_AutoSend.Tick += new System.EventHandler(this.timer_AutoSend_Tick);
            // 
            // label_Time_Delay
            // 
            this.label_Time_Delay.AutoSize = true;
            this.label_Time_Delay.Location = new System.Drawing.Point(10, 126);
            this.label_Time_Delay.Name = "label_Time_Delay";
            this.label_Time_Delay.Size = new System.Drawing.Size(82, 13);
            this.label_Time_Delay.TabIndex = 0;
            this.label_Time_Delay.Text = "Time Delay(ms):";
            // 
            // comboBox_TimeDelay
            // 
            this.comboBox_TimeDelay.FormattingEnabled = true;
            this.comboBox_TimeDelay.Items.AddRange(new object[] {
            "100",
            "200",
            "300",
            "400",
            "500",
            "1000",
            "2000",
            "5000"});
            this.comboBox_TimeDelay.Location = new System.Drawing.Point(98, 123);
            this.comboBox_TimeDelay.Name = "comboBox_TimeDelay";
            this.comboBox_TimeDelay.Size = new System.Drawing.Size(95, 21);
            this.comboBox_TimeDelay.TabIndex = 1;
            this.comboBox_TimeDelay.Text = "500";
            // 
            // button_StartStop
            // 
            this.button_StartStop.Location = new System.Drawing.Point(220, 90);
            this.button_StartStop.Name = "button_StartStop";
            this.button_StartStop.Size = new System.Drawing.Size(77, 54);
            this.button_StartStop.TabIndex = 2;
            this.button_StartStop.Text = "Start";
            this.button_StartStop.UseVisualStyleBackColor = true;
            this.button_StartStop.Click += new System.EventHandler(this.button_StartStop_Click);
            // 
            // button_SendOnce
            // 
            this.button_SendOnce.Location = new System.Drawing.Point(220, 26);
            this.button_SendOnce.Name = "button_SendOnce";
            this.button_SendOnce.Size = new System.Drawing.Size(77, 54);
            this.button_SendOnce.TabIndex = 4;
            this.button_SendOnce.Text = "Send Once";
            this.button_SendOnce.UseVisualStyleBackColor = true;
            this.button_SendOnce.Click += new System.EventHandler(this.button_SendOnce_Click);
            // 
            // Form3DScatter
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(327, 299);
            this.Controls.Add(this.textBox_Message);
            this.Controls.Add(this.label_Message);
            this.Controls.Add(this.SendDataToOrigin);
            this.Controls.Add(this.button_Init);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "Form3DScatter";
            this.Text = "3D Scatter Plotting";
            this.Load += new System.EventHandler(this.Form3DScatter_Load);
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.Form3DScatter_FormClosed);
            this.SendDataToOrigin.ResumeLayout(false);
            this.SendDataToOrigin.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
        #endregion
    }
}
