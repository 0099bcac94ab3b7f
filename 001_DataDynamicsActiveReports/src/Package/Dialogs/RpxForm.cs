/*
 * Modal dialog that lists the reports queued for conversion and, on OK, hands the whole list to
 * the converter, which advances a progress bar as it works.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using DataDynamics.ActiveReports.Converter;

namespace DataDynamics.ActiveReports.Package.Dialogs
{
	internal class RpxForm : System.Windows.Forms.Form
	{
        private EnvDTE.Project project;

    	private readonly ARReportConverter reportConverter;
    	private Panel panel1;
		private System.Windows.Forms.Button _btnOK;
		private System.Windows.Forms.Button _btnCancel;
		private System.Windows.Forms.Panel _pnlTop;
        private Label label1;
        private Label label2;
		private GroupBox groupBox1;
		private ProgressBar progressBar1;
		private ListBox listBox;
        private System.ComponentModel.Container components;

		public RpxForm(ARReportConverter reportConverter)
		{
			InitializeComponent();
			this.reportConverter=reportConverter;
		}
        /// <summary>
        /// Copies the list into the list box; those items are exactly what ConvertReports later
        /// receives.
        /// </summary>
        public void SetReports(IList<Report> reports)
        {
            listBox.Items.Clear();
            listBox.Items.AddRange(new List<Report>(reports).ToArray());
        }

        public void SetProject(EnvDTE.Project value)
        {
            project=value;
        }

		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		private void InitializeComponent()
		{
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(RpxForm));
            this.panel1 = new System.Windows.Forms.Panel();
            this.listBox = new System.Windows.Forms.ListBox();
            this.progressBar1 = new System.Windows.Forms.ProgressBar();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this._btnOK = new System.Windows.Forms.Button();
            this._btnCancel = new System.Windows.Forms.Button();
            this._pnlTop = new System.Windows.Forms.Panel();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.panel1.SuspendLayout();
            this._pnlTop.SuspendLayout();
            this.SuspendLayout();
            // 
            // panel1
            // 
            this.panel1.Controls.Add(this.listBox);
            this.panel1.Controls.Add(this.progressBar1);
            this.panel1.Controls.Add(this.groupBox1);
            this.panel1.Controls.Add(this._btnOK);
            this.panel1.Controls.Add(this._btnCancel);
            resources.ApplyResources(this.panel1, "panel1");
            this.panel1.Name = "panel1";
            // 
            // listBox
            // 
            this.listBox.FormattingEnabled = true;
            resources.ApplyResources(this.listBox, "listBox");
            this.listBox.Name = "listBox";
            this.listBox.SelectionMode = System.Windows.Forms.SelectionMode.None;
            // 
            // progressBar1
            // 
            resources.ApplyResources(this.progressBar1, "progressBar1");
            this.progressBar1.Name = "progressBar1";
            // 
            // groupBox1
            // 
            this.groupBox1.BackColor = System.Drawing.Color.White;
            resources.ApplyResources(this.groupBox1, "groupBox1");
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.TabStop = false;
            // 
            // _btnOK
            // 
            this._btnOK.DialogResult = System.Windows.Forms.DialogResult.OK;
            resources.ApplyResources(this._btnOK, "_btnOK");
            this._btnOK.Name = "_btnOK";
            this._btnOK.Click += new System.EventHandler(this._btnOK_Click);
            // 
            // _btnCancel
            // 
            this._btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            resources.ApplyResources(this._btnCancel, "_btnCancel");
            this._btnCancel.Name = "_btnCancel";
            // 
            // _pnlTop
            // 
            this._pnlTop.BackColor = System.Drawing.Color.White;
            this._pnlTop.Controls.Add(this.label2);
            this._pnlTop.Controls.Add(this.label1);
            resources.ApplyResources(this._pnlTop, "_pnlTop");
            this._pnlTop.Name = "_pnlTop";
            // 
            // label2
            // 
            resources.ApplyResources(this.label2, "label2");
            this.label2.Name = "label2";
            // 
            // label1
            // 
            resources.ApplyResources(this.label1, "label1");
            this.label1.Name = "label1";
            // 
            // RpxForm
            // 
            resources.ApplyResources(this, "$this");
            this.ControlBox = false;
            this.Controls.Add(this._pnlTop);
            this.Controls.Add(this.panel1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "RpxForm";
            this.ShowInTaskbar = false;
            this.panel1.ResumeLayout(false);
            this._pnlTop.ResumeLayout(false);
            this.ResumeLayout(false);

		}
		#endregion


		/// <summary>
		/// Sets the bar range to one step per listed report, for example 0 to 5 for five reports.
		/// The list is cleared and the cursor restored even if the conversion throws. The button's
		/// DialogResult closes the dialog after this handler runs.
		/// </summary>
		private void _btnOK_Click(object sender, EventArgs e)
		{
			this.Cursor = Cursors.WaitCursor;
		    try
		    {
		        progressBar1.Step = 1;
		        progressBar1.Minimum = 0;
		        progressBar1.Maximum = listBox.Items.Count;

		        reportConverter.ConvertReports(listBox.Items, progressBar1);
		    }
		    finally
		    {
		        listBox.Items.Clear();
		        this.Cursor = Cursors.Default;
		    }
		}
	}
}
