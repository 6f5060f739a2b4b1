/*
 * Shows a read-only grid of customer rows bound straight from the write-only dtData property; the
 * single button only closes the form.
 */
using System;
using System.Data;
using System.Windows.Forms;

namespace ZenriRia.DistributionSystem.Customer
{
    public partial class FrmDuplicateCustomer : Form
    {
        public DataTable dtData { set { gridEX1.DataSource = value; } }
        public FrmDuplicateCustomer()
        {
            InitializeComponent();
        }

        private void radButton7_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}
