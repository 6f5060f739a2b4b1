/*
 * A lookup field that pairs a numeric code box with a read-only description box and a search
 * button. The chosen code is held in the private id field and its description in value, and the ID
 * and Value setters keep both text boxes in step with them. A code arrives in one of three ways:
 * the search button opens one of two selector dialogs (chosen by IsGroup) and copies back its ID
 * and Value, the up and down buttons ask that same dialog to step to another record, or leaving
 * the code box runs SetValue, which looks up the description in the database according to
 * TableName. Both dialog instances are created with the control and reused, so their state carries
 * over between openings.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using JMPUB;
using Telerik.WinControls.UI;
using ZenriRia.DistributionSystem;
using ZenriRia.DistributionSystem.Sales;

namespace ZenriRia
{
    public partial class UCSelector : UserControl
    {
        public UCSelector()
        {
            InitializeComponent();
            this.Load += new EventHandler(UCSelector_Load);
        }

      
        void UCSelector_Load(object sender, EventArgs e)
        {
        }

        #region 控件属性

        /// <summary>
        /// Backs TableName and selects both the dialog's data source and the query branch in
        /// SetValue; when never set it holds Distribution, the enum's first member.
        /// </summary>
        private TableMainName TName;

        public string ID
        {
            // Only a real code raises IDChange, and it fires before txtID is updated, so a handler
            // that reads txtID sees the old text while ID already returns the new code.
            set { id =value;
                
                if (id != "-1" && id != "")
                {
                    if (IDChange != null)
                        IDChange(null, null);
                    txtID.Text = value;
                }
                    
                else
                {
                    // Clearing empties txtValue but not the value field, so the Value getter keeps
                    // returning the last description until Value itself is set.
                    txtID.Text = "";
                    txtValue.Text = "";
                }
            }
            // "" and "-1" both mean no selection; mapping "" to "-1" lets callers test a single
            // value, e.g. after Escape sets ID to "", ID returns "-1".
            get { return (id == "") ? "-1" : id; }
        }

        public string Value
        {
            set
            {
                this.value =value;
                // Unlike ID, setting Value raises no event and does not check whether a code is
                // set.
                txtValue.Text = this.value;
            }
            get { return value; }
        }

        /// <summary>
        /// Raised from the ID setter with a null sender and null arguments, so handlers must read
        /// ID from this control rather than from the event parameters.
        /// </summary>
        public event EventHandler IDChange;   
  
        
        public TableMainName TableName
        {
            set {TName =value; }
            get {return TName; }
        }

        /// <summary>
        /// Handed unchanged to whichever dialog is opened, just before each opening.
        /// </summary>
        public string StrWhere
        {
            set {strwhere =value; }
            get {return strwhere; }
        }

        public bool MultiSelect
        {
            // Also read on leaving the code box: while true, typed codes are not looked up.
            set { multiselect =value; }
            get { return multiselect; }
        }

        private bool _ShowNavigat = true;
        public bool ShowNavigat
        {
            // The up and down buttons are always shown or hidden together.
            set { _ShowNavigat =value;btnDown.Visible=_ShowNavigat;btnUp.Visible=_ShowNavigat; }
            get { return _ShowNavigat; }
           
        }

        private bool _ShowInfo = false;
        public bool ShowInfo
        {
            // btnInfo starts hidden in the designer, matching the false default here.
            set { _ShowInfo = value; btnInfo.Visible = _ShowInfo; }
            get { return _ShowInfo; }

        }

        private bool _txtIDReadOnly = false;
        public bool txtIDReadOnly
        {
            // The single-warehouse path in btnSelect_Click sets txtID.ReadOnly directly without
            // updating this field, so the getter can report false while the box is locked.
            set { _txtIDReadOnly =value;txtID.ReadOnly=_txtIDReadOnly; }
            get { return _txtIDReadOnly; }
        }

        private bool _isGroup = false;
        public bool IsGroup
        {
            // Chooses the grouped dialog ucG over uc for searching and for up/down navigation.
            set { _isGroup =value; }
            get {return _isGroup; }
        }

        private bool _isContinuGoodCode = false;
        public bool IsContinuGoodCode
        {
            // Passed only to ucG's navigation calls, so it has no effect while IsGroup is false.
            set { _isContinuGoodCode = value; }
            get { return _isContinuGoodCode; }
        }   
        #endregion


        /// <summary>
        /// Holds the allowed-warehouse rows from the latest Distribution search.
        /// </summary>
        private DataTable dt = new DataTable();
        private string value = "";
        private string id = "-1";
        private string strwhere = "";
        private bool multiselect = false;
        /// <summary>
        /// Created once per control; each search and each navigation step works on these same
        /// instances.
        /// </summary>
        private ZenriRia.UC.FrmShowDataSelector uc=new ZenriRia.UC.FrmShowDataSelector();
        private ZenriRia.UC.FrmShowDataSelectorWithGroupID ucG = new ZenriRia.UC.FrmShowDataSelectorWithGroupID();

        private void UCSelector_SizeChanged(object sender, EventArgs e)
        {
            // Space is what remains after the select button and a 5 px gap. With the default width
            // 223 and button width 25 that is 193, so txtID gets round(61.76)-1 = 61 and txtValue
            // round(135.1)-1 = 134, and txtID starts at 135, ending at 196 just before the button
            // at 198.
            txtID.Width = Convert.ToInt32((this.Width - btnSelect.Width - 5) * 0.32)-1;
            txtValue.Width = Convert.ToInt32((this.Width - btnSelect.Width - 5) * 0.7)-1;
            txtValue.Left = 0;
            txtID.Left =txtValue.Width +1;
        }

        private void btnSelect_Click(object sender, EventArgs e)
        {

            // For Distribution, the warehouses allowed to the current user's type are fetched
            // first, or every allowed pairing when DeveloperFlag is true.
            if (TableName == TableMainName.Distribution)
            {
                //先找用户属性
                dt = Utility.DataAdapter("SELECT        I_UserTypeInvAllow.InvCode, Inventory.InvName\r\nFROM            Z_UserSys INNER JOIN\r\n                         I_UserTypeInvAllow ON Z_UserSys.SysCode = I_UserTypeInvAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeInvAllow.UserTypeCode INNER JOIN\r\n                         Inventory ON I_UserTypeInvAllow.InvCode = Inventory.InvCode\r\nWHERE        (Z_UserSys.UserCode =  " + Pub1.MyUserCode + ")   or('True' = '" + Pub1.objConnect.DeveloperFlag.ToString() + "')");

                // When exactly one warehouse is allowed, it is filled in directly and the field is
                // locked. This path goes through the ID and Value setters, so IDChange is raised
                // and ID holds the warehouse code.
                if (dt.Rows.Count == 1) 
                {
                   //如果只有一个仓库
                    this.ID = dt.Rows[0]["InvCode"].ToString();
                    this.Value = dt.Rows[0]["InvName"].ToString();
                    txtID.ReadOnly =true;
                    btnSelect.Enabled = false;
                  

                }
                else 
                {
                     // With zero or several warehouses the ordinary dialog flow runs, the same as
                     // for other tables.
                     if(_isGroup)
                     {
                         ucG.MultiSelect = multiselect;
                         ucG.TName = TableName;
                         ucG.StrWhere = strwhere;
                         // ShowDialog blocks until the dialog closes; its ID and Value are then
                         // copied whatever way it was closed.
                         ucG.ShowDialog();
                         this.ID = ucG.ID;
                         this.Value = ucG.Value;
                         // The ID setter already blanks both boxes for an empty code, but the
                         // Value line just above writes the dialog's description back into
                         // txtValue, so both are cleared again here.
                         if (id == "-1" || id == "")
                         {
                             txtID.Text = "";
                             txtValue.Text = "";

                         }
                     }

                     else
                     {
                         uc.MultiSelect = multiselect;
                         uc.TName = TableName;
                         uc.StrWhere = strwhere;
                         uc.ShowDialog();
                         this.ID = uc.ID;
                         this.Value = uc.Value;
                         if (id == "-1" || id == "")
                         {
                             txtID.Text = "";
                             txtValue.Text = "";

                         }
                     }
                }
            }
            else
            {
                
                // Every table other than Distribution skips the warehouse query and always opens a
                // dialog.
                if (_isGroup)
                {
                    ucG.MultiSelect = multiselect;
                    ucG.TName = TableName;
                    ucG.StrWhere = strwhere;
                    ucG.ShowDialog();
                    this.ID = ucG.ID;
                    this.Value = ucG.Value;
                    if (id == "-1" || id == "")
                    {
                        txtID.Text = "";
                        txtValue.Text = "";

                    }
                }

                else
                {
                    uc.MultiSelect = multiselect;
                    uc.TName = TableName;
                    uc.StrWhere = strwhere;
                    uc.ShowDialog();
                    this.ID = uc.ID;
                    this.Value = uc.Value;
                    if (id == "-1" || id == "")
                    {
                        txtID.Text = "";
                        txtValue.Text = "";

                    }
                }
            }
        }

        private void btnDown_Click(object sender, EventArgs e)
        {
            // The down button asks the dialog for the previous code; the fields change only when
            // the call returns true, so at the first record nothing happens.
            if (_isGroup)
            {
                if (ucG.SetPreID(_isContinuGoodCode))
                {
                    this.ID = ucG.ID;
                    this.Value = ucG.Value;

                }
            }
            else
            {
                if (uc.SetPreID())
                {
                    this.ID = uc.ID;
                    this.Value = uc.Value;

                }
            }
            
        }

        private void btnUp_Click(object sender, EventArgs e)
        {
            // The up button asks the dialog for the next code, with the same rule that a false
            // result leaves the fields as they are.
            if (_isGroup)
            {
                if (ucG.SetNextID(_isContinuGoodCode))
                {
                    this.ID = ucG.ID;
                    this.Value = ucG.Value;
                }
            }

            else
            {
                if (uc.SetNextID())
                {
                    this.ID = uc.ID;
                    this.Value = uc.Value;
                }
            }
        }

        /// <summary>
        /// Lets the host step forward as if the up button were pressed; the handler ignores its
        /// arguments, so nulls are fine.
        /// </summary>
        public void GoNextCode()
        {
            btnUp_Click(null, null);
        }


        /// <summary>
        /// Uses long.TryParse with its default style, so an optional sign and surrounding
        /// whitespace are accepted while "12a" or "" fail.
        /// </summary>
        private static bool IsNumericId(string value)
        {
            long number;
            return long.TryParse(value, out number);
        }

        /// <summary>
        /// Looks up the description for a typed code and sets both ID and Value, or clears the
        /// field when nothing matches.
        /// </summary>
        public void SetValue(string id)
        {
            string strTemp = "";
            // Every table but Product compares the code numerically inside its query, so a
            // non-numeric code such as "abc" clears the field at once without querying.
            if (TName != TableMainName.Product && !IsNumericId(id))
            {
                this.ID = "-1";
                return;
            }
            // Each query returns a single column named Value; CustomerGroup has no case, so
            // strTemp stays "" and the field is cleared below.
            switch (TName)
            {
                case TableMainName.Distribution:
                    // Only inventory classes 1 to 4 that are allowed to the current user for the
                    // current system code, or any when DeveloperFlag is true, can match.
                    strTemp = Utility.ReturnStrFromSql("SELECT InvName Value FROM dbo.Inventory WHERE invClass in (1,2,3,4) and invcode in (SELECT distinct I_UserTypeInvAllow.InvCode\r\nFROM            Z_UserSys INNER JOIN\r\n                         I_UserTypeInvAllow ON Z_UserSys.SysCode = I_UserTypeInvAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeInvAllow.UserTypeCode\r\nWHERE ((Z_UserSys.UserCode = " + Pub1.MyUserCode + ")  AND (I_UserTypeInvAllow.AllowFlag = 1)  and (I_UserTypeInvAllow.SysCode=" + Pub1.objConnect.SystemCode.ToString() + ")) or   ('True'='" + Pub1.objConnect.DeveloperFlag.ToString() + "')) and invcode="+id ?? "");
                    break;
                case TableMainName.Product:
                    // Product codes are compared as text, with single quotes doubled before being
                    // placed in the literal.
                    strTemp = Utility.ReturnStrFromSql("SELECT t1.GoodName Value FROM GoodV t1  INNER JOIN dbo.GoodGroup t2 ON t1.GId=t2.GId WHERE t1.CatCode=11 and t1.GoodCode='" + (id ?? "").Replace("'", "''") + "'");
                    break;
                case TableMainName.Customer:
                    // The description is built as the account name followed by its class name in
                    // parentheses, limited to one row.
                    strTemp = Utility.ReturnStrFromSql("SELECT  top 1 A_DetailAccIdent.DetailAccDesc+ ' (' +t3.ClassDesc +') ' Value\r\nFROM            Z_UserSys INNER JOIN\r\n                         I_UserTypeDetailClassAllow ON Z_UserSys.SysCode = I_UserTypeDetailClassAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeDetailClassAllow.UserTypeCode INNER JOIN\r\n                         A_DetailAccIdent ON I_UserTypeDetailClassAllow.ClassCode = A_DetailAccIdent.DetailClass\r\n\t\t\t\t\t\t INNER JOIN dbo.A_DetailClass t3 ON A_DetailAccIdent.DetailClass=t3.ClassCode\r\n WHERE  t3.ClassType in (2)  and A_DetailAccIdent.DetailAccCode=" + id + "\r\nand     ( (Z_UserSys.UserCode = " + Pub1.MyUserCode + ") or ('True'='" + Pub1.objConnect.DeveloperFlag.ToString() + "'))  AND (I_UserTypeDetailClassAllow.AllowFlag = 1)");
                    break;
                case TableMainName.CustomerForSale:
                    strTemp = Utility.ReturnStrFromSql("SELECT  top 1 A_DetailAccIdent.DetailAccDesc+ ' (' +t3.ClassDesc +') ' Value\r\nFROM            Z_UserSys INNER JOIN\r\n                         I_UserTypeDetailClassAllow ON Z_UserSys.SysCode = I_UserTypeDetailClassAllow.SysCode AND Z_UserSys.UserTypeCode = I_UserTypeDetailClassAllow.UserTypeCode INNER JOIN\r\n                         A_DetailAccIdent ON I_UserTypeDetailClassAllow.ClassCode = A_DetailAccIdent.DetailClass\r\n\t\t\t\t\t\t INNER JOIN dbo.A_DetailClass t3 ON A_DetailAccIdent.DetailClass=t3.ClassCode\r\n WHERE  t3.ClassType in (2) and A_DetailAccIdent.DetailAccCode=" + id + "\r\nand      ( (Z_UserSys.UserCode = " + Pub1.MyUserCode + ") or ('True'='" + Pub1.objConnect.DeveloperFlag.ToString() + "')) AND (I_UserTypeDetailClassAllow.AllowFlag = 1)");
                    break;
                case TableMainName.Supplier:
                    strTemp = Utility.ReturnStrFromSql("SELECT t2.DetailAccDesc Value\r\nFROM  dbo.A_DetailAccIdent t2  INNER JOIN dbo.A_DetailClass t3 ON t2.DetailClass=t3.ClassCode\r\n WHERE  t3.ClassType=11 and t2.DetailAccCode=" + id ?? "");
                    break;
                case TableMainName.Visitor:
                    strTemp = Utility.ReturnStrFromSql("SELECT t2.DetailAccDesc Value FROM dbo.A_DetailAccIdent t2 \r\nINNER JOIN dbo.A_DetailClass t3 ON t2.DetailClass=t3.ClassCode\r\n WHERE  t3.ClassType=3  and groupId=153 and t2.DetailAccCode=" + id ?? "");
                    break;
                case TableMainName.CustomerInInvcode:
                    strTemp = Utility.ReturnStrFromSql("select top 1  DetailDesc1 Value from FactV where   DetailCode1=" + id ?? "");
                    break;
                case TableMainName.Province:
                    strTemp = Utility.ReturnStrFromSql("select ProvinceName Value from S_Provinces where  ProvinceID=" + id ?? "");
                    break;
                case TableMainName.City:
                    strTemp = Utility.ReturnStrFromSql("select CityName Value from S_Cities where  CityID=" + id ?? "");
                    break;
            }
            // A blank result clears through ID = "-1"; a match sets ID first, raising IDChange,
            // then shows the description.
            if (strTemp.Trim() != "")
            {
                this.ID = id;
                this.Value = strTemp;

            }
            else
            {
                 this.ID="-1";
                
            }
        }

        private void txtID_KeyDown(object sender, KeyEventArgs e)
        {
            // Escape clears through the ID and Value setters, so both boxes empty and ID then
            // reads "-1".
            if (e.KeyCode == Keys.Escape)
            {
                this.ID = "";
                this.Value = "";
            }
            else if (e.KeyCode == Keys.Return)
            {
                // Sending Tab moves focus on, which fires txtID_Leave and so looks up the typed
                // code.
                SendKeys.Send("{Tab}");
            }
        }

        private void txtID_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Every character outside 0-9 is suppressed here except Backspace, so only digits
            // reach the box through typing.
            if ((e.KeyChar < '0' || e.KeyChar > '9') && e.KeyChar != '\b') e.Handled = true;
        }

        private void txtID_Leave(object sender, EventArgs e)
        {
            // An empty box is not looked up, so the current ID stays as it was.
            if (txtID.Text.Trim() != "" && !multiselect)
            {
                SetValue(txtID.Text.Trim());
              
            }
        }

        private void btnInfo_Click(object sender, EventArgs e)
        {
           
            // The current code is handed to the promotion form as a good code, whatever TableName
            // is.
            if (this.ID != "" && this.ID != "-1")
            {
                FrmShowPromotion f = new FrmShowPromotion();
                f.GoodCode = this.ID;
                f.ShowDialog();
            }

        }

        /// <summary>
        /// Member order fixes the numeric values; Distribution is 0 and so is what TName holds
        /// until TableName is set.
        /// </summary>
        public enum TableMainName
        {
            Distribution,
            Supplier,
            Product,
            Customer,
            Visitor,
            CustomerInInvcode,
            Province,
            City,
            CustomerForSale,
            CustomerGroup

        }

       
    }
}
