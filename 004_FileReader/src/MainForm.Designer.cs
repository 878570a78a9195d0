namespace FileReader
{
    partial class MainForm
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.checkBox_ConnectExisting = new System.Windows.Forms.CheckBox();
            this.textBox_ProjectName = new System.Windows.Forms.TextBox();
            this.label_ProjectName = new System.Windows.Forms.Label();
            this.label_TargetWorksheet = new System.Windows.Forms.Label();
            this.textBox_TargetWorkbook = new System.Windows.Forms.TextBox();
            this.label_Interval = new System.Windows.Forms.Label();
            this.textBox_Interval = new System.Windows.Forms.TextBox();
            this.label_Status = new System.Windows.Forms.Label();
            this.textBox_Status = new System.Windows.Forms.TextBox();
            this.button_Start = new System.Windows.Forms.Button();
            this.button_Stop = new System.Windows.Forms.Button();
            this.timer_SendData = new System.Windows.Forms.Timer(this.components);
            this.label_DataFile = new System.Windows.Forms.Label();
            this.textBox_DataFile = new System.Windows.Forms.TextBox();
            this.SuspendLayout();
            // 
            // checkBox_ConnectExisting
            // 
            this.checkBox_ConnectExisting.AutoSize = true;
            this.checkBox_ConnectExisting.Checked = true;
            this.checkBox_ConnectExisting.CheckState = System.Windows.Forms.CheckState.Checked;
            this.checkBox_ConnectExisting.Location = new System.Drawing.Point(12, 12);
            this.checkBox_ConnectExisting.Name = "checkBox_ConnectExisting";
            this.checkBox_ConnectExisting.Size = new System.Drawing.Size(189, 17);
            this.checkBox_ConnectExisting.TabIndex = 0;
            this.checkBox_ConnectExisting.Text = "Connect to existing Origin instance";
            this.checkBox_ConnectExisting.UseVisualStyleBackColor = true;
            // 
            // textBox_ProjectName
            // 
            this.textBox_ProjectName.Location = new System.Drawing.Point(209, 76);
            this.textBox_ProjectName.Name = "textBox_ProjectName";
            this.textBox_ProjectName.Size = new System.Drawing.Size(185, 20);
            this.textBox_ProjectName.TabIndex = 1;
            this.textBox_ProjectName.Text = "RealTimeRead.opj";
            // 
            // label_ProjectName
            // 
            this.label_ProjectName.AutoSize = true;
            this.label_ProjectName.Location = new System.Drawing.Point(12, 79);
            this.label_ProjectName.Name = "label_ProjectName";
            this.label_ProjectName.Size = new System.Drawing.Size(150, 13);
            this.label_ProjectName.TabIndex = 2;
            this.label_ProjectName.Text = "OPJ (in Origin User File Folder)";
            // 
            // label_TargetWorksheet
            // 
            this.label_TargetWorksheet.AutoSize = true;
            this.label_TargetWorksheet.Location = new System.Drawing.Point(12, 115);
            this.label_TargetWorksheet.Name = "label_TargetWorksheet";
            this.label_TargetWorksheet.Size = new System.Drawing.Size(163, 13);
            this.label_TargetWorksheet.TabIndex = 3;
            this.label_TargetWorksheet.Text = "Target Workbook (use 1st sheet)";
            // 
            // textBox_TargetWorkbook
            // 
            this.textBox_TargetWorkbook.Location = new System.Drawing.Point(209, 112);
            this.textBox_TargetWorkbook.Name = "textBox_TargetWorkbook";
            this.textBox_TargetWorkbook.Size = new System.Drawing.Size(185, 20);
            this.textBox_TargetWorkbook.TabIndex = 4;
            this.textBox_TargetWorkbook.Text = "Book1";
            // 
            // label_Interval
            // 
            this.label_Interval.AutoSize = true;
            this.label_Interval.Location = new System.Drawing.Point(12, 152);
            this.label_Interval.Name = "label_Interval";
            this.label_Interval.Size = new System.Drawing.Size(102, 13);
            this.label_Interval.TabIndex = 5;
            this.label_Interval.Text = "Sending interval(ms)";
            // 
            // textBox_Interval
            // 
            this.textBox_Interval.Location = new System.Drawing.Point(209, 149);
            this.textBox_Interval.Name = "textBox_Interval";
            this.textBox_Interval.Size = new System.Drawing.Size(185, 20);
            this.textBox_Interval.TabIndex = 6;
            this.textBox_Interval.Text = "1000";
            // 
            // label_Status
            // 
            this.label_Status.AutoSize = true;
            this.label_Status.Location = new System.Drawing.Point(12, 187);
            this.label_Status.Name = "label_Status";
            this.label_Status.Size = new System.Drawing.Size(37, 13);
            this.label_Status.TabIndex = 7;
            this.label_Status.Text = "Status";
            // 
            // textBox_Status
            // 
            this.textBox_Status.Enabled = false;
            this.textBox_Status.Location = new System.Drawing.Point(15, 203);
            this.textBox_Status.Multiline = true;
            this.textBox_Status.Name = "textBox_Status";
            this.textBox_Status.ReadOnly = true;
            this.textBox_Status.Size = new System.Drawing.Size(379, 63);
            this.textBox_Status.TabIndex = 8;
            // 
            // button_Start
            // 
            this.button_Start.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.button_Start.Location = new System.Drawing.Point(15, 272);
            this.button_Start.Name = "button_Start";
            this.button_Start.Size = new System.Drawing.Size(164, 23);
            this.button_Start.TabIndex = 9;
            this.button_Start.Text = "Start";
            this.button_Start.UseVisualStyleBackColor = true;
            this.button_Start.Click += new System.EventHandler(this.button_Start_Click);
            // 
            // button_Stop
            // 
            this.button_Stop.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.button_Stop.Enabled = false;
            this.button_Stop.Location = new System.Drawing.Point(209, 272);
            this.button_Stop.Name = "button_Stop";
            this.button_Stop.Size = new System.Drawing.Size(185, 23);
            this.button_Stop.TabIndex = 10;
            this.button_Stop.Text = "Stop";
            this.button_Stop.UseVisualStyleBackColor = true;
            this.button_Stop.Click += new System.EventHandler(this.button_Stop_Click);
            // 
            // timer_SendData
            // 
            this.timer_SendData.Tick += new System.EventHandler(this.timer_SendData_Tick);
            // 
            // label_DataFile
            // 
            this.label_DataFile.AutoSize = true;
            this.label_DataFile.Location = new System.Drawing.Point(12, 42);
            this.label_DataFile.Name = "label_DataFile";
            this.label_DataFile.Size = new System.Drawing.Size(167, 13);
            this.label_DataFile.TabIndex = 11;
            this.label_DataFile.Text = "Data File (shared with Writer EXE)";
            // 
            // textBox_DataFile
            // 
            this.textBox_DataFile.Location = new System.Drawing.Point(209, 39);
            this.textBox_DataFile.Name = "textBox_DataFile";
            this.textBox_DataFile.Size = new System.Drawing.Size(185, 20);
            this.textBox_DataFile.TabIndex = 12;
            this.textBox_DataFile.Text = "c:\\temp\\xyz.txt";
            // 
            // MainForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(409, 305);
            this.Controls.Add(this.textBox_DataFile);
            this.Controls.Add(this.label_DataFile);
            this.Controls.Add(this.button_Stop);
            this.Controls.Add(this.button_Start);
            this.Controls.Add(this.textBox_Status);
            this.Controls.Add(this.label_Status);
            this.Controls.Add(this.textBox_Interval);
            this.Controls.Add(this.label_Interval);
            this.Controls.Add(this.textBox_TargetWorkbook);
            this.Controls.Add(this.label_TargetWorksheet);
            this.Controls.Add(this.label_ProjectName);
            this.Controls.Add(this.textBox_ProjectName);
            this.Controls.Add(this.checkBox_ConnectExisting);
            this.Name = "MainForm";
            this.Text = "RealTimeReader";
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.MainForm_FormClosed);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.CheckBox checkBox_ConnectExisting;
        private System.Windows.Forms.TextBox textBox_ProjectName;
        private System.Windows.Forms.Label label_ProjectName;
        private System.Windows.Forms.Label label_TargetWorksheet;
        private System.Windows.Forms.TextBox textBox_TargetWorkbook;
        private System.Windows.Forms.Label label_Interval;
        private System.Windows.Forms.TextBox textBox_Interval;
        private System.Windows.Forms.Label label_Status;
        private System.Windows.Forms.TextBox textBox_Status;
        private System.Windows.Forms.Button button_Start;
        private System.Windows.Forms.Button button_Stop;
        private System.Windows.Forms.Timer timer_SendData;
        private System.Windows.Forms.Label label_DataFile;
        private System.Windows.Forms.TextBox textBox_DataFile;
    }
}
