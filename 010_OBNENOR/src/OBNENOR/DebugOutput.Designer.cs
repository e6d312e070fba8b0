namespace OBNENOR
{
    partial class DebugOutput
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(DebugOutput));
            this.txtOutput = new System.Windows.Forms.RichTextBox();
            this.bgworker = new System.ComponentModel.BackgroundWorker();
            this.menuStrip1 = new System.Windows.Forms.MenuStrip();
            this.tsPause = new System.Windows.Forms.ToolStripMenuItem();
            this.tsRun = new System.Windows.Forms.ToolStripMenuItem();
            this.TsSaveAs = new System.Windows.Forms.ToolStripMenuItem();
            this.tsClearDebug = new System.Windows.Forms.ToolStripMenuItem();
            this.bgworker2 = new System.ComponentModel.BackgroundWorker();
            this.tableLayoutPanel1 = new System.Windows.Forms.TableLayoutPanel();
            this.menuStrip2 = new System.Windows.Forms.MenuStrip();
            this.tsFilterCommands = new System.Windows.Forms.ToolStripMenuItem();
            this.tsClearAllFilters = new System.Windows.Forms.ToolStripMenuItem();
            this.tsSelectAllFilters = new System.Windows.Forms.ToolStripMenuItem();
            this.tsSetDefaultFilter = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripMenuItem6 = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripMenuItem7 = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripMenuItem8 = new System.Windows.Forms.ToolStripMenuItem();
            this.lbxCommands = new System.Windows.Forms.ListBox();
            this.menuStrip1.SuspendLayout();
            this.tableLayoutPanel1.SuspendLayout();
            this.menuStrip2.SuspendLayout();
            this.SuspendLayout();
            // 
            // txtOutput
            // 
            this.txtOutput.Dock = System.Windows.Forms.DockStyle.Fill;
            this.txtOutput.HideSelection = false;
            this.txtOutput.Location = new System.Drawing.Point(3, 27);
            this.txtOutput.Name = "txtOutput";
            this.txtOutput.Size = new System.Drawing.Size(534, 560);
            this.txtOutput.TabIndex = 0;
            this.txtOutput.Text = "";
            // 
            // bgworker
            // 
            this.bgworker.WorkerSupportsCancellation = true;
            this.bgworker.DoWork += new System.ComponentModel.DoWorkEventHandler(this.bgworker_DoWork);
            this.bgworker.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(this.bgworker_RunWorkerCompleted);
            // 
            // menuStrip1
            // 
            this.menuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.tsPause,
            this.tsRun,
            this.TsSaveAs,
            this.tsClearDebug});
            this.menuStrip1.Location = new System.Drawing.Point(0, 0);
            this.menuStrip1.Name = "menuStrip1";
            this.menuStrip1.Size = new System.Drawing.Size(540, 24);
            this.menuStrip1.TabIndex = 1;
            this.menuStrip1.Text = "menuStrip1";
            // 
            // tsPause
            // 
            this.tsPause.Name = "tsPause";
            this.tsPause.Size = new System.Drawing.Size(50, 20);
            this.tsPause.Text = "Pause";
            this.tsPause.Click += new System.EventHandler(this.TsPause_Click);
            // 
            // tsRun
            // 
            this.tsRun.Name = "tsRun";
            this.tsRun.Size = new System.Drawing.Size(40, 20);
            this.tsRun.Text = "Run";
            this.tsRun.Click += new System.EventHandler(this.TsRun_Click);
            // 
            // TsSaveAs
            // 
            this.TsSaveAs.Name = "TsSaveAs";
            this.TsSaveAs.Size = new System.Drawing.Size(59, 20);
            this.TsSaveAs.Text = "Save As";
            this.TsSaveAs.Click += new System.EventHandler(this.TsSaveAs_Click);
            // 
            // tsClearDebug
            // 
            this.tsClearDebug.Name = "tsClearDebug";
            this.tsClearDebug.Size = new System.Drawing.Size(84, 20);
            this.tsClearDebug.Text = "Clear Debug";
            this.tsClearDebug.Click += new System.EventHandler(this.tsClearDebug_Click);
            // 
            // bgworker2
            // 
            this.bgworker2.WorkerSupportsCancellation = true;
            this.bgworker2.DoWork += new System.ComponentModel.DoWorkEventHandler(this.bgWorker2_DoWork);
            this.bgworker2.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(this.bgWorker2_RunWorkerCompleted);
            // 
            // tableLayoutPanel1
            // 
            this.tableLayoutPanel1.ColumnCount = 2;
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle());
            this.tableLayoutPanel1.Controls.Add(this.txtOutput, 0, 1);
            this.tableLayoutPanel1.Controls.Add(this.menuStrip2, 1, 0);
            this.tableLayoutPanel1.Controls.Add(this.menuStrip1, 0, 0);
            this.tableLayoutPanel1.Controls.Add(this.lbxCommands, 1, 1);
            this.tableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tableLayoutPanel1.Location = new System.Drawing.Point(0, 0);
            this.tableLayoutPanel1.Name = "tableLayoutPanel1";
            this.tableLayoutPanel1.RowCount = 2;
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.tableLayoutPanel1.Size = new System.Drawing.Size(835, 590);
            this.tableLayoutPanel1.TabIndex = 2;
            // 
            // menuStrip2
            // 
            this.menuStrip2.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.tsFilterCommands});
            this.menuStrip2.Location = new System.Drawing.Point(540, 0);
            this.menuStrip2.Name = "menuStrip2";
            this.menuStrip2.Size = new System.Drawing.Size(295, 24);
            this.menuStrip2.TabIndex = 2;
            this.menuStrip2.Text = "menuStrip2";
            // 
            // tsFilterCommands
            // 
            this.tsFilterCommands.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.tsClearAllFilters,
            this.tsSelectAllFilters,
            this.tsSetDefaultFilter,
            this.toolStripMenuItem6,
            this.toolStripMenuItem7,
            this.toolStripMenuItem8});
            this.tsFilterCommands.Name = "tsFilterCommands";
            this.tsFilterCommands.Size = new System.Drawing.Size(110, 20);
            this.tsFilterCommands.Text = "Filter Commands";
            // 
            // tsClearAllFilters
            // 
            this.tsClearAllFilters.Name = "tsClearAllFilters";
            this.tsClearAllFilters.Size = new System.Drawing.Size(188, 22);
            this.tsClearAllFilters.Text = "Clear All Filters";
            this.tsClearAllFilters.Click += new System.EventHandler(this.tsClearAllFilters_Click);
            // 
            // tsSelectAllFilters
            // 
            this.tsSelectAllFilters.Name = "tsSelectAllFilters";
            this.tsSelectAllFilters.Size = new System.Drawing.Size(188, 22);
            this.tsSelectAllFilters.Text = "Select All Filters";
            this.tsSelectAllFilters.Click += new System.EventHandler(this.tsSelectAllFilters_Click);
            // 
            // tsSetDefaultFilter
            // 
            this.tsSetDefaultFilter.Name = "tsSetDefaultFilter";
            this.tsSetDefaultFilter.Size = new System.Drawing.Size(188, 22);
            this.tsSetDefaultFilter.Text = "Set default filter";
            this.tsSetDefaultFilter.Visible = false;
            // 
            // toolStripMenuItem6
            // 
            this.toolStripMenuItem6.Name = "toolStripMenuItem6";
            this.toolStripMenuItem6.Size = new System.Drawing.Size(188, 22);
            this.toolStripMenuItem6.Text = "Filter By Response ID";
            this.toolStripMenuItem6.Visible = false;
            // 
            // toolStripMenuItem7
            // 
            this.toolStripMenuItem7.Name = "toolStripMenuItem7";
            this.toolStripMenuItem7.Size = new System.Drawing.Size(188, 22);
            this.toolStripMenuItem7.Text = "Filter By Elapsed Time";
            this.toolStripMenuItem7.Visible = false;
            // 
            // toolStripMenuItem8
            // 
            this.toolStripMenuItem8.Name = "toolStripMenuItem8";
            this.toolStripMenuItem8.Size = new System.Drawing.Size(188, 22);
            this.toolStripMenuItem8.Text = "Save Filter Settings";
            this.toolStripMenuItem8.Visible = false;
            // 
            // lbxCommands
            // 
            this.lbxCommands.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.lbxCommands.Dock = System.Windows.Forms.DockStyle.Fill;
            this.lbxCommands.FormattingEnabled = true;
            this.lbxCommands.HorizontalScrollbar = true;
            this.lbxCommands.Items.AddRange(new object[] {
            "0x00 Turn the laser off",
            "0x01 Take laser to standby",
            "0x02 Turn the laser on",
            "0x04 Control the process cycle",
            "0x05 Reset system",
            "0x06 Recover a system that has entered safe mode",
            "0x07 Fan speed test",
            "0x08 Solenoid test",
            "0x09 Read Solenoid Status",
            "0x0A Set system control",
            "0x10 Turn the pointing diode",
            "0x11 Read pointing diode on",
            "0x12 Set the pointing diode",
            "0x13 Read the pointing diode",
            "0x14 Set the shutter state",
            "0x15 Read the shutter status",
            "0x16 Set the shutter remote",
            "0x17 Read the shutter remote",
            "0x18 Set the shutter count",
            "0x19 Set power monitor gain",
            "0x1A Read power monitor gain",
            "0x20 Set zone configuration data",
            "0x21 Read zone configuration data",
            "0x23 Read software version numbers",
            "0x25 Set the shutter enabled",
            "0x26 Read the shutter enabled",
            "0x27 Read laser module",
            "0x28 Read Trial Period",
            "0x29 Set Process Monitoring",
            "0x2A ReadProcess Monitoring Configuration",
            "0x2B Read Laser Temp Config",
            "0x3F Set Trial Period",
            "0x42 Set laser control mode",
            "0x44 Set laser processing mode",
            "0x45 Read laser processing mode",
            "0x46 SetAdvancedLaserMode",
            "0x47 ReadAdvancedLaserMode",
            "0x50 Read zone status",
            "0x51 Set discrete zone parameter",
            "0x52 Read discrete zone parameter",
            "0x53 Set variable zone parameter",
            "0x54 Read variable zone parameter",
            "0x56 Set library shape",
            "0x57 Read library shape",
            "0x5A Set parameter set",
            "0x5B Read parameter set",
            "0x5C Read library shape association",
            "0x5D Set Parameter Set Variable",
            "0x5E Read Parameter set Variable",
            "0x61 Read shape library status",
            "0x62 Delete library shape",
            "0x63 Set process cycle",
            "0x64 Read process cycle",
            "0x67 Read process cycle library",
            "0x69 Read zone status (extended)",
            "0x6A Read timers",
            "0x6B Read Shutter Diagnostics",
            "0x6C Read HPFL Modulator Status",
            "0x6D Read Laser Temp",
            "0x71 Read zone digital IO",
            "0x74 Read Interlocks LaserStyle 0 & 2",
            "0x75 Read HPFL Interlocks LaserStyle 1 & 3 & 128 & 129",
            "0x76 Read LPFL4/5 Interlocks LaserStyle 4",
            "0x77 Read Interlock Status LaserStyle 130",
            "0x80 Program control",
            "0x92 Set interface configuration",
            "0x93 Read interface configuration",
            "0x94 Set ethernet configuration",
            "0x95 Read ethernet configuration",
            "0xA4 Read alarm status",
            "0xA5 Read warning status",
            "0xA6 Read event logs",
            "0xF4 Enquire the status of the laser protection systems",
            "0xF7 Set protected variable zone",
            "0xF8 Read protected variable zone",
            "0xFC Read cooling configuration",
            "0xFD Set Laser Modules Configured",
            "0xFE SetGeneralPurpose"});
            this.lbxCommands.Location = new System.Drawing.Point(543, 27);
            this.lbxCommands.MinimumSize = new System.Drawing.Size(289, 564);
            this.lbxCommands.Name = "lbxCommands";
            this.lbxCommands.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended;
            this.lbxCommands.Size = new System.Drawing.Size(289, 564);
            this.lbxCommands.TabIndex = 0;
            this.lbxCommands.SelectedIndexChanged += new System.EventHandler(this.lbxCommands_SelectedIndexChanged);
            // 
            // DebugOutput
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(835, 590);
            this.Controls.Add(this.tableLayoutPanel1);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MainMenuStrip = this.menuStrip1;
            this.Name = "DebugOutput";
            this.Text = "Debug";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.DebugOutput_FormClosing);
            this.menuStrip1.ResumeLayout(false);
            this.menuStrip1.PerformLayout();
            this.tableLayoutPanel1.ResumeLayout(false);
            this.tableLayoutPanel1.PerformLayout();
            this.menuStrip2.ResumeLayout(false);
            this.menuStrip2.PerformLayout();
            this.ResumeLayout(false);
        }

        public System.Windows.Forms.RichTextBox txtOutput;
        private System.ComponentModel.BackgroundWorker bgworker;
        private System.Windows.Forms.MenuStrip menuStrip1;
        private System.Windows.Forms.ToolStripMenuItem tsPause;
        private System.Windows.Forms.ToolStripMenuItem tsRun;
        private System.Windows.Forms.ToolStripMenuItem TsSaveAs;
        private System.Windows.Forms.ToolStripMenuItem tsClearDebug;
        private System.ComponentModel.BackgroundWorker bgworker2;
        private System.Windows.Forms.TableLayoutPanel tableLayoutPanel1;
        private System.Windows.Forms.ListBox lbxCommands;
        private System.Windows.Forms.MenuStrip menuStrip2;
        private System.Windows.Forms.ToolStripMenuItem tsFilterCommands;
        private System.Windows.Forms.ToolStripMenuItem tsClearAllFilters;
        private System.Windows.Forms.ToolStripMenuItem tsSelectAllFilters;
        private System.Windows.Forms.ToolStripMenuItem tsSetDefaultFilter;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem6;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem7;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem8;
    }
}
