/*
 * Sample report that builds itself from a layout rather than from generated code. The constructor
 * loads the resource named Samples.Report1.rpx for this type, then picks the detail section by
 * name and its controls by position.
 */
using System;
using DataDynamics.ActiveReports;

namespace Samples
{
    public class Report1 : ActiveReport
    {
        public Report1()
        {
            InitializeReport();
        }

        #region ActiveReports Designer generated code
        private DataDynamics.ActiveReports.Detail detail = null;
        private DataDynamics.ActiveReports.TextBox txtName = null;
        private DataDynamics.ActiveReports.TextBox txtCity = null;
        public void InitializeReport()
        {
            this.LoadLayout(this.GetType(), "Samples.Report1.rpx");
            this.detail = ((DataDynamics.ActiveReports.Detail)(this.Sections["detail"]));
            // Controls are taken by index, so the layout must put the name box first and the city
            // box second.
            this.txtName = ((DataDynamics.ActiveReports.TextBox)(this.detail.Controls[0]));
            this.txtCity = ((DataDynamics.ActiveReports.TextBox)(this.detail.Controls[1]));
        }
        #endregion
    }
}
