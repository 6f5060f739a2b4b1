namespace ZenriRia.DistributionSystem.Commercial
{
    partial class FrmPromotionPrizeEntry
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
            this.chkAmount = new System.Windows.Forms.CheckBox();
            this.chkQty = new System.Windows.Forms.CheckBox();
            this.chkPercent = new System.Windows.Forms.CheckBox();
            this.chkPayment = new System.Windows.Forms.CheckBox();
            this.txtAmountA = new System.Windows.Forms.TextBox();
            this.txtAmountB = new System.Windows.Forms.TextBox();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.label1 = new System.Windows.Forms.Label();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.rdbQty = new System.Windows.Forms.RadioButton();
            this.rdbPer = new System.Windows.Forms.RadioButton();
            this.UCProd = new UCSelector();
            this.label9 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.txtQtyB = new System.Windows.Forms.TextBox();
            this.txtQtyA = new System.Windows.Forms.TextBox();
            this.groupBox3 = new System.Windows.Forms.GroupBox();
            this.rdbExpire180To360 = new System.Windows.Forms.RadioButton();
            this.rdbExpire90To180 = new System.Windows.Forms.RadioButton();
            this.rdbExpire60To90 = new System.Windows.Forms.RadioButton();
            this.rdbExpire60 = new System.Windows.Forms.RadioButton();
            this.rdbAllSupplier = new System.Windows.Forms.RadioButton();
            this.rdbAllOrder = new System.Windows.Forms.RadioButton();
            this.rdbRowGoodCode = new System.Windows.Forms.RadioButton();
            this.label4 = new System.Windows.Forms.Label();
            this.txtPaymentB = new System.Windows.Forms.TextBox();
            this.txtPaymentA = new System.Windows.Forms.TextBox();
            this.groupBox4 = new System.Windows.Forms.GroupBox();
            this.label2 = new System.Windows.Forms.Label();
            this.txtPercentB = new System.Windows.Forms.TextBox();
            this.txtPercentA = new System.Windows.Forms.TextBox();
            this.radButton7 = new Telerik.WinControls.UI.RadButton();
            this.btnOk = new Telerik.WinControls.UI.RadButton();
            this.rdbExpire30 = new System.Windows.Forms.RadioButton();
            this.groupBox1.SuspendLayout();
            this.groupBox2.SuspendLayout();
            this.groupBox3.SuspendLayout();
            this.groupBox4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).BeginInit();
            this.SuspendLayout();
            // 
            // chkAmount
            // 
            this.chkAmount.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.chkAmount.AutoSize = true;
            this.chkAmount.ForeColor = System.Drawing.Color.Maroon;
            this.chkAmount.Location = new System.Drawing.Point(666, 22);
            this.chkAmount.Name = "chkAmount";
            this.chkAmount.Size = new System.Drawing.Size(76, 17);
            this.chkAmount.TabIndex = 0;
            this.chkAmount.Text = "جایزه ریالی";
            this.chkAmount.UseVisualStyleBackColor = true;
            this.chkAmount.CheckedChanged += new System.EventHandler(this.chkAmount_CheckedChanged);
            // 
            // chkQty
            // 
            this.chkQty.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.chkQty.AutoSize = true;
            this.chkQty.Checked = true;
            this.chkQty.CheckState = System.Windows.Forms.CheckState.Checked;
            this.chkQty.ForeColor = System.Drawing.Color.Maroon;
            this.chkQty.Location = new System.Drawing.Point(657, 21);
            this.chkQty.Name = "chkQty";
            this.chkQty.Size = new System.Drawing.Size(85, 17);
            this.chkQty.TabIndex = 1;
            this.chkQty.Text = "جایزه تعدادی";
            this.chkQty.UseVisualStyleBackColor = true;
            this.chkQty.CheckedChanged += new System.EventHandler(this.chkAmount_CheckedChanged);
            // 
            // chkPercent
            // 
            this.chkPercent.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.chkPercent.AutoSize = true;
            this.chkPercent.ForeColor = System.Drawing.Color.Maroon;
            this.chkPercent.Location = new System.Drawing.Point(656, 22);
            this.chkPercent.Name = "chkPercent";
            this.chkPercent.Size = new System.Drawing.Size(86, 17);
            this.chkPercent.TabIndex = 2;
            this.chkPercent.Text = "جایزه درصدی";
            this.chkPercent.UseVisualStyleBackColor = true;
            this.chkPercent.CheckedChanged += new System.EventHandler(this.chkAmount_CheckedChanged);
            // 
            // chkPayment
            // 
            this.chkPayment.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.chkPayment.AutoSize = true;
            this.chkPayment.Checked = true;
            this.chkPayment.CheckState = System.Windows.Forms.CheckState.Checked;
            this.chkPayment.ForeColor = System.Drawing.Color.Maroon;
            this.chkPayment.Location = new System.Drawing.Point(623, 23);
            this.chkPayment.Name = "chkPayment";
            this.chkPayment.Size = new System.Drawing.Size(119, 17);
            this.chkPayment.TabIndex = 3;
            this.chkPayment.Text = "جایزه مدت بازپرداخت";
            this.chkPayment.UseVisualStyleBackColor = true;
            this.chkPayment.CheckedChanged += new System.EventHandler(this.chkAmount_CheckedChanged);
            // 
            // txtAmountA
            // 
            this.txtAmountA.Location = new System.Drawing.Point(195, 20);
            this.txtAmountA.Name = "txtAmountA";
            this.txtAmountA.Size = new System.Drawing.Size(107, 21);
            this.txtAmountA.TabIndex = 4;
            this.txtAmountA.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAmountA_KeyPress);
            // 
            // txtAmountB
            // 
            this.txtAmountB.Location = new System.Drawing.Point(99, 20);
            this.txtAmountB.Name = "txtAmountB";
            this.txtAmountB.Size = new System.Drawing.Size(90, 21);
            this.txtAmountB.TabIndex = 8;
            this.txtAmountB.Visible = false;
            this.txtAmountB.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAmountA_KeyPress);
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.label1);
            this.groupBox1.Controls.Add(this.txtAmountB);
            this.groupBox1.Controls.Add(this.chkAmount);
            this.groupBox1.Controls.Add(this.txtAmountA);
            this.groupBox1.Location = new System.Drawing.Point(1, 0);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(757, 54);
            this.groupBox1.TabIndex = 12;
            this.groupBox1.TabStop = false;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(308, 23);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(83, 13);
            this.label1.TabIndex = 9;
            this.label1.Text = "بخشنامه فروش:";
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.rdbQty);
            this.groupBox2.Controls.Add(this.rdbPer);
            this.groupBox2.Controls.Add(this.UCProd);
            this.groupBox2.Controls.Add(this.label9);
            this.groupBox2.Controls.Add(this.label3);
            this.groupBox2.Controls.Add(this.txtQtyB);
            this.groupBox2.Controls.Add(this.txtQtyA);
            this.groupBox2.Controls.Add(this.chkQty);
            this.groupBox2.Location = new System.Drawing.Point(1, 61);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(757, 110);
            this.groupBox2.TabIndex = 13;
            this.groupBox2.TabStop = false;
            // 
            // rdbQty
            // 
            this.rdbQty.AutoSize = true;
            this.rdbQty.Checked = true;
            this.rdbQty.Location = new System.Drawing.Point(419, 21);
            this.rdbQty.Name = "rdbQty";
            this.rdbQty.Size = new System.Drawing.Size(80, 17);
            this.rdbQty.TabIndex = 20;
            this.rdbQty.TabStop = true;
            this.rdbQty.Text = "نسبت تعداد";
            this.rdbQty.UseVisualStyleBackColor = true;
            // 
            // rdbPer
            // 
            this.rdbPer.AutoSize = true;
            this.rdbPer.Location = new System.Drawing.Point(418, 48);
            this.rdbPer.Name = "rdbPer";
            this.rdbPer.Size = new System.Drawing.Size(81, 17);
            this.rdbPer.TabIndex = 19;
            this.rdbPer.Text = "نسبت درصد";
            this.rdbPer.UseVisualStyleBackColor = true;
            // 
            // UCProd
            // 
            this.UCProd.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.UCProd.ID = "-1";
            this.UCProd.IsContinuGoodCode = false;
            this.UCProd.IsGroup = false;
            this.UCProd.Location = new System.Drawing.Point(16, 77);
            this.UCProd.MultiSelect = false;
            this.UCProd.Name = "UCProd";
            this.UCProd.ShowInfo = false;
            this.UCProd.ShowNavigat = false;
            this.UCProd.Size = new System.Drawing.Size(654, 22);
            this.UCProd.StrWhere = "";
            this.UCProd.TabIndex = 18;
            this.UCProd.TableName = UCSelector.TableMainName.Product;
            this.UCProd.txtIDReadOnly = false;
            this.UCProd.Value = "";
            // 
            // label9
            // 
            this.label9.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.label9.AutoSize = true;
            this.label9.ForeColor = System.Drawing.Color.White;
            this.label9.Location = new System.Drawing.Point(678, 81);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(61, 13);
            this.label9.TabIndex = 17;
            this.label9.Text = "انتخاب کالا :";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(308, 36);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(83, 13);
            this.label3.TabIndex = 10;
            this.label3.Text = "بخشنامه فروش:";
            // 
            // txtQtyB
            // 
            this.txtQtyB.Location = new System.Drawing.Point(99, 33);
            this.txtQtyB.Name = "txtQtyB";
            this.txtQtyB.Size = new System.Drawing.Size(90, 21);
            this.txtQtyB.TabIndex = 8;
            this.txtQtyB.Visible = false;
            this.txtQtyB.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAmountA_KeyPress);
            // 
            // txtQtyA
            // 
            this.txtQtyA.Location = new System.Drawing.Point(195, 33);
            this.txtQtyA.Name = "txtQtyA";
            this.txtQtyA.Size = new System.Drawing.Size(107, 21);
            this.txtQtyA.TabIndex = 4;
            this.txtQtyA.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAmountA_KeyPress);
            // 
            // groupBox3
            // 
            this.groupBox3.Controls.Add(this.rdbExpire30);
            this.groupBox3.Controls.Add(this.rdbExpire180To360);
            this.groupBox3.Controls.Add(this.rdbExpire90To180);
            this.groupBox3.Controls.Add(this.rdbExpire60To90);
            this.groupBox3.Controls.Add(this.rdbExpire60);
            this.groupBox3.Controls.Add(this.rdbAllSupplier);
            this.groupBox3.Controls.Add(this.rdbAllOrder);
            this.groupBox3.Controls.Add(this.rdbRowGoodCode);
            this.groupBox3.Controls.Add(this.label4);
            this.groupBox3.Controls.Add(this.txtPaymentB);
            this.groupBox3.Controls.Add(this.txtPaymentA);
            this.groupBox3.Controls.Add(this.chkPayment);
            this.groupBox3.Location = new System.Drawing.Point(1, 233);
            this.groupBox3.Name = "groupBox3";
            this.groupBox3.Size = new System.Drawing.Size(757, 112);
            this.groupBox3.TabIndex = 14;
            this.groupBox3.TabStop = false;
            // 
            // rdbExpire180To360
            // 
            this.rdbExpire180To360.AutoSize = true;
            this.rdbExpire180To360.Location = new System.Drawing.Point(16, 89);
            this.rdbExpire180To360.Name = "rdbExpire180To360";
            this.rdbExpire180To360.Size = new System.Drawing.Size(116, 17);
            this.rdbExpire180To360.TabIndex = 18;
            this.rdbExpire180To360.Text = "انقضا 180 تا 365 روز";
            this.rdbExpire180To360.UseVisualStyleBackColor = true;
            // 
            // rdbExpire90To180
            // 
            this.rdbExpire90To180.AutoSize = true;
            this.rdbExpire90To180.Location = new System.Drawing.Point(157, 89);
            this.rdbExpire90To180.Name = "rdbExpire90To180";
            this.rdbExpire90To180.Size = new System.Drawing.Size(110, 17);
            this.rdbExpire90To180.TabIndex = 17;
            this.rdbExpire90To180.Text = "انقضا 90 تا 180 روز";
            this.rdbExpire90To180.UseVisualStyleBackColor = true;
            // 
            // rdbExpire60To90
            // 
            this.rdbExpire60To90.AutoSize = true;
            this.rdbExpire60To90.Location = new System.Drawing.Point(308, 89);
            this.rdbExpire60To90.Name = "rdbExpire60To90";
            this.rdbExpire60To90.Size = new System.Drawing.Size(104, 17);
            this.rdbExpire60To90.TabIndex = 16;
            this.rdbExpire60To90.Text = "انقضا 60 تا 90 روز";
            this.rdbExpire60To90.UseVisualStyleBackColor = true;
            // 
            // rdbExpire60
            // 
            this.rdbExpire60.AutoSize = true;
            this.rdbExpire60.Location = new System.Drawing.Point(477, 89);
            this.rdbExpire60.Name = "rdbExpire60";
            this.rdbExpire60.Size = new System.Drawing.Size(104, 17);
            this.rdbExpire60.TabIndex = 15;
            this.rdbExpire60.Text = "انقضا 30 تا 60 روز";
            this.rdbExpire60.UseVisualStyleBackColor = true;
            // 
            // rdbAllSupplier
            // 
            this.rdbAllSupplier.AutoSize = true;
            this.rdbAllSupplier.Location = new System.Drawing.Point(16, 60);
            this.rdbAllSupplier.Name = "rdbAllSupplier";
            this.rdbAllSupplier.Size = new System.Drawing.Size(148, 17);
            this.rdbAllSupplier.TabIndex = 14;
            this.rdbAllSupplier.Text = "تمامی کالاهای تامین کننده";
            this.rdbAllSupplier.UseVisualStyleBackColor = true;
            // 
            // rdbAllOrder
            // 
            this.rdbAllOrder.AutoSize = true;
            this.rdbAllOrder.Location = new System.Drawing.Point(337, 60);
            this.rdbAllOrder.Name = "rdbAllOrder";
            this.rdbAllOrder.Size = new System.Drawing.Size(123, 17);
            this.rdbAllOrder.TabIndex = 13;
            this.rdbAllOrder.Text = "تمامی کالاهای فاکتور";
            this.rdbAllOrder.UseVisualStyleBackColor = true;
            // 
            // rdbRowGoodCode
            // 
            this.rdbRowGoodCode.AutoSize = true;
            this.rdbRowGoodCode.Checked = true;
            this.rdbRowGoodCode.Location = new System.Drawing.Point(675, 60);
            this.rdbRowGoodCode.Name = "rdbRowGoodCode";
            this.rdbRowGoodCode.Size = new System.Drawing.Size(67, 17);
            this.rdbRowGoodCode.TabIndex = 12;
            this.rdbRowGoodCode.TabStop = true;
            this.rdbRowGoodCode.Text = "سطر کالا";
            this.rdbRowGoodCode.UseVisualStyleBackColor = true;
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(308, 23);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(83, 13);
            this.label4.TabIndex = 10;
            this.label4.Text = "بخشنامه فروش:";
            // 
            // txtPaymentB
            // 
            this.txtPaymentB.Location = new System.Drawing.Point(99, 21);
            this.txtPaymentB.Name = "txtPaymentB";
            this.txtPaymentB.Size = new System.Drawing.Size(90, 21);
            this.txtPaymentB.TabIndex = 8;
            this.txtPaymentB.Visible = false;
            this.txtPaymentB.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAmountA_KeyPress);
            // 
            // txtPaymentA
            // 
            this.txtPaymentA.Location = new System.Drawing.Point(195, 20);
            this.txtPaymentA.Name = "txtPaymentA";
            this.txtPaymentA.Size = new System.Drawing.Size(107, 21);
            this.txtPaymentA.TabIndex = 4;
            this.txtPaymentA.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAmountA_KeyPress);
            // 
            // groupBox4
            // 
            this.groupBox4.Controls.Add(this.label2);
            this.groupBox4.Controls.Add(this.txtPercentB);
            this.groupBox4.Controls.Add(this.txtPercentA);
            this.groupBox4.Controls.Add(this.chkPercent);
            this.groupBox4.Location = new System.Drawing.Point(1, 177);
            this.groupBox4.Name = "groupBox4";
            this.groupBox4.Size = new System.Drawing.Size(757, 54);
            this.groupBox4.TabIndex = 13;
            this.groupBox4.TabStop = false;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(308, 23);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(83, 13);
            this.label2.TabIndex = 10;
            this.label2.Text = "بخشنامه فروش:";
            // 
            // txtPercentB
            // 
            this.txtPercentB.Location = new System.Drawing.Point(99, 20);
            this.txtPercentB.Name = "txtPercentB";
            this.txtPercentB.Size = new System.Drawing.Size(90, 21);
            this.txtPercentB.TabIndex = 8;
            this.txtPercentB.Visible = false;
            this.txtPercentB.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAmountA_KeyPress);
            // 
            // txtPercentA
            // 
            this.txtPercentA.Location = new System.Drawing.Point(195, 20);
            this.txtPercentA.Name = "txtPercentA";
            this.txtPercentA.Size = new System.Drawing.Size(107, 21);
            this.txtPercentA.TabIndex = 4;
            this.txtPercentA.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtAmountA_KeyPress);
            // 
            // radButton7
            // 
            this.radButton7.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.radButton7.Image = global::ZenriRia.Properties.Resources.cancel;
            this.radButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.radButton7.Location = new System.Drawing.Point(2, 415);
            this.radButton7.Name = "radButton7";
            this.radButton7.Size = new System.Drawing.Size(145, 33);
            this.radButton7.TabIndex = 26;
            this.radButton7.Text = "انصراف";
            this.radButton7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.radButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.radButton7.ThemeName = "TelerikMetroBlue";
            this.radButton7.Click += new System.EventHandler(this.uiButton2_Click);
            // 
            // btnOk
            // 
            this.btnOk.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.btnOk.Image = global::ZenriRia.Properties.Resources.ok;
            this.btnOk.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter;
            this.btnOk.Location = new System.Drawing.Point(158, 414);
            this.btnOk.Name = "btnOk";
            this.btnOk.Size = new System.Drawing.Size(145, 33);
            this.btnOk.TabIndex = 25;
            this.btnOk.Text = "تایید";
            this.btnOk.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText;
            this.btnOk.ThemeName = "Breeze";
            this.btnOk.Click += new System.EventHandler(this.uiButton1_Click);
            // 
            // rdbExpire30
            // 
            this.rdbExpire30.AutoSize = true;
            this.rdbExpire30.Location = new System.Drawing.Point(644, 89);
            this.rdbExpire30.Name = "rdbExpire30";
            this.rdbExpire30.Size = new System.Drawing.Size(98, 17);
            this.rdbExpire30.TabIndex = 19;
            this.rdbExpire30.Text = "انقضا 0 تا 30 روز";
            this.rdbExpire30.UseVisualStyleBackColor = true;
            // 
            // FrmPromotionPrizeEntry
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ActiveCaption;
            this.ClientSize = new System.Drawing.Size(765, 459);
            this.ControlBox = false;
            this.Controls.Add(this.radButton7);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.groupBox4);
            this.Controls.Add(this.groupBox3);
            this.Controls.Add(this.groupBox2);
            this.Controls.Add(this.groupBox1);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.Name = "FrmPromotionPrizeEntry";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "تعریف جایزه اعطایی";
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.groupBox2.ResumeLayout(false);
            this.groupBox2.PerformLayout();
            this.groupBox3.ResumeLayout(false);
            this.groupBox3.PerformLayout();
            this.groupBox4.ResumeLayout(false);
            this.groupBox4.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.radButton7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnOk)).EndInit();
            this.ResumeLayout(false);

        }

        private System.Windows.Forms.CheckBox chkAmount;
        private System.Windows.Forms.CheckBox chkQty;
        private System.Windows.Forms.CheckBox chkPercent;
        private System.Windows.Forms.CheckBox chkPayment;
        private System.Windows.Forms.TextBox txtAmountA;
        private System.Windows.Forms.TextBox txtAmountB;
        private System.Windows.Forms.GroupBox groupBox1;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.GroupBox groupBox2;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox txtQtyB;
        private System.Windows.Forms.TextBox txtQtyA;
        private System.Windows.Forms.GroupBox groupBox3;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.TextBox txtPaymentB;
        private System.Windows.Forms.TextBox txtPaymentA;
        private System.Windows.Forms.GroupBox groupBox4;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.TextBox txtPercentB;
        private System.Windows.Forms.TextBox txtPercentA;
        private UCSelector UCProd;
        private System.Windows.Forms.Label label9;
        private Telerik.WinControls.UI.RadButton radButton7;
        private Telerik.WinControls.UI.RadButton btnOk;
        private System.Windows.Forms.RadioButton rdbAllSupplier;
        private System.Windows.Forms.RadioButton rdbAllOrder;
        private System.Windows.Forms.RadioButton rdbRowGoodCode;
        private System.Windows.Forms.RadioButton rdbQty;
        private System.Windows.Forms.RadioButton rdbPer;
        private System.Windows.Forms.RadioButton rdbExpire60;
        private System.Windows.Forms.RadioButton rdbExpire90To180;
        private System.Windows.Forms.RadioButton rdbExpire60To90;
        private System.Windows.Forms.RadioButton rdbExpire180To360;
        private System.Windows.Forms.RadioButton rdbExpire30;
    }
}
