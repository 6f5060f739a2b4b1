/*
 * Builds a fixed-border, right-to-left form with no control box, whose only child is a collapsible
 * panel docked along the top edge.
 */
namespace ZenriRia
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Windows.Forms;
    using IDM.Classes;
    using IDM.Classes.Datasets;
    using Telerik.WinControls;
    using Telerik.WinControls.Chart;
    using Telerik.WinControls.UI;
    using IDM.Classes.BizServices;

    public class FrmChartSalesVisitor : Form
    {
        private RadCollapsiblePanel radCollapsiblePanel1;
        /// <summary>
        /// InitializeComponent never assigns this field, so it stays null and Dispose skips it.
        /// </summary>
        private IContainer components = null;

        public FrmChartSalesVisitor()
        {
            InitializeComponent();
        }

        private void FrmChartSalesVisitor_Load(object sender, EventArgs e)
        {
         

        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Setting ControlBox to false removes the title-bar buttons, so closing the form has to
        /// happen some other way.
        /// </summary>
        private void InitializeComponent()
        {
            this.radCollapsiblePanel1 = new RadCollapsiblePanel();
            ((ISupportInitialize)(this.radCollapsiblePanel1)).BeginInit();
            this.SuspendLayout();
            // 
            // radCollapsiblePanel1
            // 
            this.radCollapsiblePanel1.Dock = DockStyle.Top;
            this.radCollapsiblePanel1.Location = new Point(0, 0);
            this.radCollapsiblePanel1.Name = "radCollapsiblePanel1";
            this.radCollapsiblePanel1.OwnerBoundsCache = new Rectangle(0, 0, 896, 200);
            // 
            // radCollapsiblePanel1.PanelContainer
            // 
            this.radCollapsiblePanel1.PanelContainer.Size = new Size(894, 55);
            this.radCollapsiblePanel1.Size = new Size(896, 83);
            this.radCollapsiblePanel1.TabIndex = 0;
            this.radCollapsiblePanel1.Text = "radCollapsiblePanel1";
            // 
            // FrmChartSalesVisitor
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(896, 476);
            this.ControlBox = false;
            this.Controls.Add(this.radCollapsiblePanel1);
            this.Font = new Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = FormBorderStyle.Fixed3D;
            this.Name = "FrmChartSalesVisitor";
            this.RightToLeft = RightToLeft.Yes;
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "FrmChartSalesVisitor";
            ((ISupportInitialize)(this.radCollapsiblePanel1)).EndInit();
            this.ResumeLayout(false);
        }
    }

}
