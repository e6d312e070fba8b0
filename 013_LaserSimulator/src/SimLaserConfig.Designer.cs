namespace LaserSimulator
{
    partial class SimLaserConfig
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
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(SimLaserConfig));
            this.dgSimData = new System.Windows.Forms.DataGridView();
            this.menuStrip1 = new System.Windows.Forms.MenuStrip();
            this.tsSetDefaults = new System.Windows.Forms.ToolStripMenuItem();
            this.tsSaveConfig = new System.Windows.Forms.ToolStripMenuItem();
            this.tsRefresh = new System.Windows.Forms.ToolStripMenuItem();
            ((System.ComponentModel.ISupportInitialize)(this.dgSimData)).BeginInit();
            this.menuStrip1.SuspendLayout();
            this.SuspendLayout();
            // 
            // dgSimData
            // 
            this.dgSimData.AllowUserToAddRows = false;
            this.dgSimData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dgSimData.Location = new System.Drawing.Point(12, 27);
            this.dgSimData.Name = "dgSimData";
            this.dgSimData.RowHeadersVisible = false;
            this.dgSimData.Size = new System.Drawing.Size(736, 121);
            this.dgSimData.TabIndex = 0;
            // 
            // menuStrip1
            // 
            this.menuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.tsSetDefaults,
            this.tsSaveConfig,
            this.tsRefresh});
            this.menuStrip1.Location = new System.Drawing.Point(0, 0);
            this.menuStrip1.Name = "menuStrip1";
            this.menuStrip1.Size = new System.Drawing.Size(761, 24);
            this.menuStrip1.TabIndex = 1;
            this.menuStrip1.Text = "menuStrip1";
            // 
            // tsSetDefaults
            // 
            this.tsSetDefaults.Name = "tsSetDefaults";
            this.tsSetDefaults.Size = new System.Drawing.Size(81, 20);
            this.tsSetDefaults.Text = "Set Defaults";
            this.tsSetDefaults.Click += new System.EventHandler(this.tsSetDefaults_Click);
            // 
            // tsSaveConfig
            // 
            this.tsSaveConfig.Name = "tsSaveConfig";
            this.tsSaveConfig.Size = new System.Drawing.Size(120, 20);
            this.tsSaveConfig.Text = "Save Configuration";
            this.tsSaveConfig.Click += new System.EventHandler(this.tsSaveConfig_Click);
            // 
            // tsRefresh
            // 
            this.tsRefresh.Name = "tsRefresh";
            this.tsRefresh.Size = new System.Drawing.Size(58, 20);
            this.tsRefresh.Text = "Refresh";
            this.tsRefresh.Click += new System.EventHandler(this.tsRefresh_Click);
            // 
            // SimLaserConfig
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit;
            this.AutoSize = true;
            this.ClientSize = new System.Drawing.Size(761, 171);
            this.Controls.Add(this.dgSimData);
            this.Controls.Add(this.menuStrip1);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MainMenuStrip = this.menuStrip1;
            this.MaximumSize = new System.Drawing.Size(816, 589);
            this.Name = "SimLaserConfig";
            this.Text = "Simulation config - under development";
            ((System.ComponentModel.ISupportInitialize)(this.dgSimData)).EndInit();
            this.menuStrip1.ResumeLayout(false);
            this.menuStrip1.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.DataGridView dgSimData;
        private System.Windows.Forms.MenuStrip menuStrip1;
        private System.Windows.Forms.ToolStripMenuItem tsSetDefaults;
        private System.Windows.Forms.ToolStripMenuItem tsSaveConfig;
        private System.Windows.Forms.ToolStripMenuItem tsRefresh;
    }
}
