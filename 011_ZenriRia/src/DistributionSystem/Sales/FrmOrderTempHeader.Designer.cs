using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using Telerik.WinControls;
using Telerik.WinControls.UI;

namespace ZenriRia.DistributionSystem.Sales
{
    partial class FrmOrderTempHeader : global::System.Windows.Forms.Form
    {
        #region [ My Code ]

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

        #endregion
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmOrderTempHeader));
            Janus.Windows.GridEX.GridEXLayout gridBasket_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.radGroupBox1 = new Telerik.WinControls.UI.RadGroupBox();
            this.radMenu1 = new Telerik.WinControls.UI.RadMenu();
            this.radMenuItem1 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem2 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem3 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem4 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem5 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem6 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem8 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem10 = new Telerik.WinControls.UI.RadMenuItem();
            this.radMenuItem9 = new Telerik.WinControls.UI.RadMenuItem();
            this.label6 = new System.Windows.Forms.Label();
            this.txtOrderID = new System.Windows.Forms.TextBox();
            this.label3 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.breezeTheme1 = new Telerik.WinControls.Themes.BreezeTheme();
            this.office2010BlueTheme1 = new Telerik.WinControls.Themes.Office2010BlueTheme();
            this.DocReport = new AxCrystal.AxCrystalReport();
            this.gridBasket = new Janus.Windows.GridEX.GridEX();
            this.ucVisitor = new UCSelector();
            this.ucCustomer = new UCSelector();
            this.ucDS = new UCSelector();
            this.startdate = new IDMCalendar();
            this.enddate = new IDMCalendar();
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).BeginInit();
            this.radGroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radMenu1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.DocReport)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).BeginInit();
            this.SuspendLayout();
            // 
            // radGroupBox1
            // 
            this.radGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window;
            this.radGroupBox1.BackColor = System.Drawing.Color.LightBlue;
            this.radGroupBox1.Controls.Add(this.radMenu1);
            this.radGroupBox1.Controls.Add(this.label6);
            this.radGroupBox1.Controls.Add(this.txtOrderID);
            this.radGroupBox1.Controls.Add(this.ucVisitor);
            this.radGroupBox1.Controls.Add(this.ucCustomer);
            this.radGroupBox1.Controls.Add(this.ucDS);
            this.radGroupBox1.Controls.Add(this.label3);
            this.radGroupBox1.Controls.Add(this.label4);
            this.radGroupBox1.Controls.Add(this.label5);
            this.radGroupBox1.Controls.Add(this.label1);
            this.radGroupBox1.Controls.Add(this.label2);
            this.radGroupBox1.Controls.Add(this.startdate);
            this.radGroupBox1.Controls.Add(this.enddate);
            this.radGroupBox1.Dock = System.Windows.Forms.DockStyle.Top;
            this.radGroupBox1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radGroupBox1.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office;
            this.radGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center;
            this.radGroupBox1.HeaderText = "منوی ابزار";
            this.radGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radGroupBox1.Location = new System.Drawing.Point(0, 0);
            this.radGroupBox1.Name = "radGroupBox1";
            this.radGroupBox1.Size = new System.Drawing.Size(1247, 111);
            this.radGroupBox1.TabIndex = 15;
            this.radGroupBox1.Text = "منوی ابزار";
            this.radGroupBox1.ThemeName = "ControlDefault";
            // 
            // radMenu1
            // 
            this.radMenu1.AutoSize = false;
            this.radMenu1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.radMenu1.Items.AddRange(new Telerik.WinControls.RadItem[] {
            this.radMenuItem1,
            this.radMenuItem2,
            this.radMenuItem3,
            this.radMenuItem4,
            this.radMenuItem5,
            this.radMenuItem6,
            this.radMenuItem8,
            this.radMenuItem10,
            this.radMenuItem9});
            this.radMenu1.Location = new System.Drawing.Point(2, 18);
            this.radMenu1.Name = "radMenu1";
            this.radMenu1.Size = new System.Drawing.Size(1243, 30);
            this.radMenu1.TabIndex = 36;
            this.radMenu1.Text = "radMenu1";
            this.radMenu1.ThemeName = "Office2010Blue";
            // 
            // radMenuItem1
            // 
            this.radMenuItem1.AccessibleDescription = "بازیابی اطلاعات";
            this.radMenuItem1.AccessibleName = "بازیابی اطلاعات";
            this.radMenuItem1.AutoSize = false;
            this.radMenuItem1.Bounds = new System.Drawing.Rectangle(0, 0, 105, 30);
            this.radMenuItem1.FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentBounds;
            this.radMenuItem1.Image = global::ZenriRia.Properties.Resources._1434297843_Search_16x16;
            this.radMenuItem1.Name = "radMenuItem1";
            this.radMenuItem1.Text = "بازیابی اطلاعات";
            this.radMenuItem1.Click += new System.EventHandler(this.radButton2_Click);
            // 
            // radMenuItem2
            // 
            this.radMenuItem2.AccessibleDescription = "جدید";
            this.radMenuItem2.AccessibleName = "جدید";
            this.radMenuItem2.AutoSize = false;
            this.radMenuItem2.Bounds = new System.Drawing.Rectangle(0, 0, 75, 30);
            this.radMenuItem2.Image = global::ZenriRia.Properties.Resources._1434298316_add;
            this.radMenuItem2.Name = "radMenuItem2";
            this.radMenuItem2.Text = "جـــــدید";
            this.radMenuItem2.Click += new System.EventHandler(this.radButton1_Click);
            // 
            // radMenuItem3
            // 
            this.radMenuItem3.AccessibleDescription = "ویرایش";
            this.radMenuItem3.AccessibleName = "ویرایش";
            this.radMenuItem3.AutoSize = false;
            this.radMenuItem3.Bounds = new System.Drawing.Rectangle(0, 0, 80, 30);
            this.radMenuItem3.Image = global::ZenriRia.Properties.Resources._1434297766_Edit_16x16;
            this.radMenuItem3.Name = "radMenuItem3";
            this.radMenuItem3.Text = "ویــــرایش";
            this.radMenuItem3.Click += new System.EventHandler(this.radButton4_Click);
            // 
            // radMenuItem4
            // 
            this.radMenuItem4.AccessibleDescription = "حذف";
            this.radMenuItem4.AccessibleName = "حذف";
            this.radMenuItem4.AutoSize = false;
            this.radMenuItem4.Bounds = new System.Drawing.Rectangle(0, 0, 80, 30);
            this.radMenuItem4.Image = global::ZenriRia.Properties.Resources._1434298155_trash;
            this.radMenuItem4.Name = "radMenuItem4";
            this.radMenuItem4.Text = "حــــــذف";
            this.radMenuItem4.Click += new System.EventHandler(this.radMenuItem4_Click);
            // 
            // radMenuItem5
            // 
            this.radMenuItem5.AccessibleDescription = "مشاهده درخواست";
            this.radMenuItem5.AccessibleName = "مشاهده درخواست";
            this.radMenuItem5.AutoSize = false;
            this.radMenuItem5.Bounds = new System.Drawing.Rectangle(0, 0, 120, 30);
            this.radMenuItem5.Image = global::ZenriRia.Properties.Resources._1434297819_Table_16x16;
            this.radMenuItem5.Name = "radMenuItem5";
            this.radMenuItem5.Text = "مشاهده درخواست";
            this.radMenuItem5.Click += new System.EventHandler(this.radButton3_Click);
            // 
            // radMenuItem6
            // 
            this.radMenuItem6.AccessibleDescription = "خروجی اکسل";
            this.radMenuItem6.AccessibleName = "خروجی اکسل";
            this.radMenuItem6.AutoSize = false;
            this.radMenuItem6.Bounds = new System.Drawing.Rectangle(0, 0, 100, 30);
            this.radMenuItem6.Image = global::ZenriRia.Properties.Resources._1434298856_excel;
            this.radMenuItem6.Name = "radMenuItem6";
            this.radMenuItem6.Text = "خروجی اکسل";
            this.radMenuItem6.Click += new System.EventHandler(this.radMenuItem6_Click);
            // 
            // radMenuItem8
            // 
            this.radMenuItem8.AccessibleDescription = "جاپ";
            this.radMenuItem8.AccessibleName = "جاپ";
            this.radMenuItem8.AutoSize = false;
            this.radMenuItem8.Bounds = new System.Drawing.Rectangle(0, 0, 78, 30);
            this.radMenuItem8.Image = global::ZenriRia.Properties.Resources._1434297819_Print_16x16;
            this.radMenuItem8.Name = "radMenuItem8";
            this.radMenuItem8.Text = "چــــــاپ";
            this.radMenuItem8.Click += new System.EventHandler(this.radMenuItem8_Click);
            // 
            // radMenuItem10
            // 
            this.radMenuItem10.AccessibleDescription = "مشاهده جوایز فعال";
            this.radMenuItem10.AccessibleName = "مشاهده جوایز فعال";
            this.radMenuItem10.Image = global::ZenriRia.Properties.Resources.briefcase;
            this.radMenuItem10.Name = "radMenuItem10";
            this.radMenuItem10.Text = "مشاهده جوایز فعال";
            this.radMenuItem10.Click += new System.EventHandler(this.radMenuItem10_Click);
            // 
            // radMenuItem9
            // 
            this.radMenuItem9.AccessibleDescription = "خروج";
            this.radMenuItem9.AccessibleName = "خروج";
            this.radMenuItem9.AutoSize = false;
            this.radMenuItem9.Bounds = new System.Drawing.Rectangle(0, 0, 60, 30);
            this.radMenuItem9.Image = global::ZenriRia.Properties.Resources.delete;
            this.radMenuItem9.Name = "radMenuItem9";
            this.radMenuItem9.Text = "خروج";
            this.radMenuItem9.Click += new System.EventHandler(this.radButton7_Click);
            // 
            // label6
            // 
            this.label6.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label6.AutoSize = true;
            this.label6.ForeColor = System.Drawing.Color.Black;
            this.label6.Location = new System.Drawing.Point(492, 85);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(92, 13);
            this.label6.TabIndex = 35;
            this.label6.Text = "شماره درخواست :";
            // 
            // txtOrderID
            // 
            this.txtOrderID.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.txtOrderID.Location = new System.Drawing.Point(218, 82);
            this.txtOrderID.Name = "txtOrderID";
            this.txtOrderID.Size = new System.Drawing.Size(270, 21);
            this.txtOrderID.TabIndex = 34;
            // 
            // label3
            // 
            this.label3.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label3.AutoSize = true;
            this.label3.ForeColor = System.Drawing.Color.Black;
            this.label3.Location = new System.Drawing.Point(492, 59);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(43, 13);
            this.label3.TabIndex = 30;
            this.label3.Text = "ویزیتور :";
            // 
            // label4
            // 
            this.label4.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label4.AutoSize = true;
            this.label4.ForeColor = System.Drawing.Color.Black;
            this.label4.Location = new System.Drawing.Point(872, 87);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(51, 13);
            this.label4.TabIndex = 29;
            this.label4.Text = "مشتری :";
            // 
            // label5
            // 
            this.label5.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label5.AutoSize = true;
            this.label5.ForeColor = System.Drawing.Color.Black;
            this.label5.Location = new System.Drawing.Point(872, 59);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(59, 13);
            this.label5.TabIndex = 28;
            this.label5.Text = "مرکز توزیع :";
            // 
            // label1
            // 
            this.label1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label1.AutoSize = true;
            this.label1.ForeColor = System.Drawing.Color.Black;
            this.label1.Location = new System.Drawing.Point(1187, 59);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(45, 13);
            this.label1.TabIndex = 0;
            this.label1.Text = "از تاریخ :";
            // 
            // label2
            // 
            this.label2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label2.AutoSize = true;
            this.label2.ForeColor = System.Drawing.Color.Black;
            this.label2.Location = new System.Drawing.Point(1187, 86);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(44, 13);
            this.label2.TabIndex = 1;
            this.label2.Text = "تا تاریخ :";
            // 
            // DocReport
            // 
            this.DocReport.Enabled = true;
            this.DocReport.Location = new System.Drawing.Point(609, 264);
            this.DocReport.Name = "DocReport";
            this.DocReport.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("DocReport.OcxState")));
            this.DocReport.Size = new System.Drawing.Size(28, 28);
            this.DocReport.TabIndex = 21;
            // 
            // gridBasket
            // 
            this.gridBasket.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.gridBasket.AlternatingRowFormatStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption;
            this.gridBasket.BuiltInTextsData = "<LocalizableData ID=\"LocalizableStrings\" Collection=\"true\"><GroupByBoxInfo>دسته" +
    " بندی ستون ها</GroupByBoxInfo></LocalizableData>";
            gridBasket_DesignTimeLayout.LayoutString = resources.GetString("gridBasket_DesignTimeLayout.LayoutString");
            this.gridBasket.DesignTimeLayout = gridBasket_DesignTimeLayout;
            this.gridBasket.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridBasket.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridBasket.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridBasket.GroupRowVisualStyle = Janus.Windows.GridEX.GroupRowVisualStyle.UseControlStyle;
            this.gridBasket.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always;
            this.gridBasket.Location = new System.Drawing.Point(0, 111);
            this.gridBasket.Name = "gridBasket";
            this.gridBasket.SelectedFormatStyle.FontBold = Janus.Windows.GridEX.TriState.True;
            this.gridBasket.Size = new System.Drawing.Size(1247, 445);
            this.gridBasket.TabIndex = 22;
            this.gridBasket.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridBasket.TotalRowFormatStyle.BackColor = System.Drawing.Color.Honeydew;
            this.gridBasket.TotalRowFormatStyle.FontBold = Janus.Windows.GridEX.TriState.True;
            this.gridBasket.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed;
            // 
            // ucVisitor
            // 
            this.ucVisitor.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.ucVisitor.ID = "-1";
            this.ucVisitor.Location = new System.Drawing.Point(218, 55);
            this.ucVisitor.MultiSelect = false;
            this.ucVisitor.Name = "ucVisitor";
            this.ucVisitor.ShowNavigat = false;
            this.ucVisitor.Size = new System.Drawing.Size(270, 22);
            this.ucVisitor.StrWhere = "";
            this.ucVisitor.TabIndex = 33;
            this.ucVisitor.TableName = UCSelector.TableMainName.Visitor;
            this.ucVisitor.Value = "";
            // 
            // ucCustomer
            // 
            this.ucCustomer.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.ucCustomer.ID = "-1";
            this.ucCustomer.Location = new System.Drawing.Point(590, 82);
            this.ucCustomer.MultiSelect = false;
            this.ucCustomer.Name = "ucCustomer";
            this.ucCustomer.ShowNavigat = false;
            this.ucCustomer.Size = new System.Drawing.Size(278, 22);
            this.ucCustomer.StrWhere = "";
            this.ucCustomer.TabIndex = 32;
            this.ucCustomer.TableName = UCSelector.TableMainName.Customer;
            this.ucCustomer.Value = "";
            // 
            // ucDS
            // 
            this.ucDS.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.ucDS.ID = "-1";
            this.ucDS.Location = new System.Drawing.Point(590, 54);
            this.ucDS.MultiSelect = false;
            this.ucDS.Name = "ucDS";
            this.ucDS.ShowNavigat = false;
            this.ucDS.Size = new System.Drawing.Size(278, 22);
            this.ucDS.StrWhere = "";
            this.ucDS.TabIndex = 31;
            this.ucDS.TableName = UCSelector.TableMainName.Distribution;
            this.ucDS.Value = "";
            // 
            // startdate
            // 
            this.startdate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.startdate.BackColor = System.Drawing.Color.White;
            this.startdate.CalendarType = CalendarType.Grid;
            this.startdate.CurrentDateTime = new DateTime(2015, 5, 27, 15, 52, 33, 543);
            this.startdate.GregorianDate = new DateTime(((long)(0)));
            this.startdate.IntDate = 13940306;
            this.startdate.Location = new System.Drawing.Point(937, 55);
            this.startdate.Name = "startdate";
            this.startdate.PersianDay = 6;
            this.startdate.PersianMonth = 3;
            this.startdate.Persianyear = 1394;
            this.startdate.PickerStyle = true;
            this.startdate.ShowDayText = true;
            this.startdate.Size = new System.Drawing.Size(247, 20);
            this.startdate.TabIndex = 2;
            this.startdate.TextDate = "1394/03/06";
            this.startdate.UpDownVisible = true;
            // 
            // enddate
            // 
            this.enddate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.enddate.BackColor = System.Drawing.Color.White;
            this.enddate.CalendarType = CalendarType.Grid;
            this.enddate.CurrentDateTime = new DateTime(2015, 5, 27, 15, 52, 38, 99);
            this.enddate.GregorianDate = new DateTime(((long)(0)));
            this.enddate.IntDate = 13940306;
            this.enddate.Location = new System.Drawing.Point(937, 83);
            this.enddate.Name = "enddate";
            this.enddate.PersianDay = 6;
            this.enddate.PersianMonth = 3;
            this.enddate.Persianyear = 1394;
            this.enddate.PickerStyle = true;
            this.enddate.ShowDayText = true;
            this.enddate.Size = new System.Drawing.Size(247, 20);
            this.enddate.TabIndex = 3;
            this.enddate.TextDate = "1394/03/06";
            this.enddate.UpDownVisible = true;
            // 
            // FrmOrderTempHeader
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1247, 556);
            this.Controls.Add(this.gridBasket);
            this.Controls.Add(this.DocReport);
            this.Controls.Add(this.radGroupBox1);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.Name = "FrmOrderTempHeader";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Text = "مدیریت درخواست های مشتری (چاپ پیش فاکتور بدون کنترل موجودی) ";
            ((System.ComponentModel.ISupportInitialize)(this.radGroupBox1)).EndInit();
            this.radGroupBox1.ResumeLayout(false);
            this.radGroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radMenu1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.DocReport)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridBasket)).EndInit();
            this.ResumeLayout(false);

        }
    }
}
