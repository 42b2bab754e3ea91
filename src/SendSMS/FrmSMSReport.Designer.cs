namespace SendSMS
{
    partial class FrmSMSReport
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
            Telerik.WinControls.UI.GridViewTextBoxColumn colResponse = new Telerik.WinControls.UI.GridViewTextBoxColumn();
            this.loader = new System.Windows.Forms.PictureBox();
            this.worker = new System.ComponentModel.BackgroundWorker();
            this.btnOK = new Telerik.WinControls.UI.RadButton();
            this.lstData = new Telerik.WinControls.UI.RadGridView();
            this.FD = new System.Windows.Forms.SaveFileDialog();
            ((System.ComponentModel.ISupportInitialize)(this.loader)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOK)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lstData)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lstData.MasterTemplate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this)).BeginInit();
            this.SuspendLayout();
            // 
            // loader
            // 
            this.loader.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.loader.BackColor = System.Drawing.Color.Transparent;
            this.loader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.loader.Image = global::SendSMS.Properties.Resources.bigrotation2;
            this.loader.Location = new System.Drawing.Point(477, 343);
            this.loader.Name = "loader";
            this.loader.Size = new System.Drawing.Size(53, 36);
            this.loader.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage;
            this.loader.TabIndex = 13;
            this.loader.TabStop = false;
            this.loader.Visible = false;
            // 
            // worker
            // 
            this.worker.WorkerSupportsCancellation = true;
            this.worker.DoWork += new System.ComponentModel.DoWorkEventHandler(this.worker_DoWork);
            this.worker.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(this.worker_RunWorkerCompleted);
            // 
            // btnOK
            // 
            this.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.btnOK.Location = new System.Drawing.Point(221, 354);
            this.btnOK.Name = "btnOK";
            this.btnOK.Size = new System.Drawing.Size(100, 25);
            this.btnOK.TabIndex = 4;
            this.btnOK.Text = "&Close";
            // 
            // lstData
            // 
            this.lstData.AutoSizeRows = true;
            this.lstData.Dock = System.Windows.Forms.DockStyle.Top;
            this.lstData.Location = new System.Drawing.Point(0, 0);
            // 
            // lstData
            // 
            this.lstData.MasterTemplate.AllowAddNewRow = false;
            this.lstData.MasterTemplate.AllowCellContextMenu = false;
            this.lstData.MasterTemplate.AllowColumnChooser = false;
            this.lstData.MasterTemplate.AllowColumnHeaderContextMenu = false;
            this.lstData.MasterTemplate.AllowColumnReorder = false;
            this.lstData.MasterTemplate.AllowDeleteRow = false;
            this.lstData.MasterTemplate.AllowDragToGroup = false;
            this.lstData.MasterTemplate.AllowEditRow = false;
            colResponse.AllowFiltering = false;
            colResponse.AllowGroup = false;
            colResponse.AllowHide = false;
            colResponse.AllowReorder = false;
            colResponse.HeaderText = "Response";
            colResponse.Multiline = true;
            colResponse.Name = "colReponse";
            colResponse.ReadOnly = true;
            colResponse.Width = 540;
            this.lstData.MasterTemplate.Columns.AddRange(new Telerik.WinControls.UI.GridViewDataColumn[] {
            colResponse});
            this.lstData.MasterTemplate.MultiSelect = true;
            this.lstData.MasterTemplate.ShowRowHeaderColumn = false;
            this.lstData.Name = "lstData";
            this.lstData.Padding = new System.Windows.Forms.Padding(1);
            this.lstData.PrintStyle.CellPadding = new System.Windows.Forms.Padding(50);
            this.lstData.ReadOnly = true;
            // 
            // 
            // 
            this.lstData.RootElement.Padding = new System.Windows.Forms.Padding(1);
            this.lstData.ShowGroupPanel = false;
            this.lstData.Size = new System.Drawing.Size(542, 337);
            this.lstData.TabIndex = 14;
            this.lstData.CreateRow += new Telerik.WinControls.UI.GridViewCreateRowEventHandler(this.lstData_CreateRow);
            // 
            // FD
            // 
            this.FD.CheckFileExists = true;
            this.FD.CreatePrompt = true;
            this.FD.DefaultExt = "csv";
            this.FD.FileName = "Report";
            this.FD.Filter = "CSV File|*.csv";
            this.FD.Title = "Save Report";
            // 
            // FrmSMSReport
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(542, 386);
            this.ControlBox = false;
            this.Controls.Add(this.lstData);
            this.Controls.Add(this.btnOK);
            this.Controls.Add(this.loader);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.Name = "FrmSMSReport";
            // 
            // 
            // 
            this.RootElement.ApplyShapeToControl = true;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "SMS Report";
            this.ThemeName = "ControlDefault";
            this.Load += new System.EventHandler(this.FrmSMSReport_Load);
            ((System.ComponentModel.ISupportInitialize)(this.loader)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOK)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lstData.MasterTemplate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lstData)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this)).EndInit();
            this.ResumeLayout(false);

        }

        private System.Windows.Forms.PictureBox loader;
        private System.ComponentModel.BackgroundWorker worker;
        private Telerik.WinControls.UI.RadButton btnOK;
        private Telerik.WinControls.UI.RadGridView lstData;
        private System.Windows.Forms.SaveFileDialog FD;
    }
}
