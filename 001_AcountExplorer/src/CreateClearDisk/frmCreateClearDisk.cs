/*
 * Lets a user pick a provider bank, look up the branch code and account number that a detail code
 * maps to, load cheque rows filtered by bank names and a date range, tick some of them, and write
 * the ticked rows to a fixed-width text file. The constructor fills the provider-bank combo.
 * Choosing a provider reloads the bank checklist, and entering a detail code fills the receiver
 * fields through loadDetail. The Load button calls loadInfo, which builds SQL from the Services
 * templates and binds the result to the grid with an extra SelectedRow column. Save runs
 * setReciverBank, then checkingDataForSave, which records the failure reason in the shared error
 * field, and only then createClearFile, which writes one createTejaratClear line per ticked row.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using Tozi_Kala_Pakhsh_;

namespace CreateClearDisk
{
    public class frmCreateClearDisk : Form
    {
        #region "Property"
        IContainer components;
        /// <summary>
        /// Bank rows returned by QueryBanks for the currently selected provider; fillBank binds
        /// them to chkBank.
        /// </summary>
        DataTable Banks;
        RepositoryItemCheckEdit checkColumns = new RepositoryItemCheckEdit();
        SimpleButton btnLoad;
        SimpleButton btnSave;
        CheckedComboBoxEdit chkBank;
        ComboBoxEdit cmbDutyBank;
        DevExpress.XtraBars.Docking.DockManager dockManager1;
        DevExpress.XtraBars.Docking.ControlContainer dockPanel1_Container;
        DevExpress.XtraBars.Docking.ControlContainer dockPanel2_Container;
        DevExpress.XtraBars.Docking.ControlContainer dockPanel3_Container;
        DevExpress.XtraBars.Docking.DockPanel dockPanelDutyBank;
        DevExpress.XtraBars.Docking.DockPanel dockPanelFilter;
        DevExpress.XtraBars.Docking.DockPanel dockPanelRegister;
        /// <summary>
        /// Provider bank rows, loaded once in the constructor and turned into cmbDutyBank items.
        /// </summary>
        DataTable dutyBank;
        /// <summary>
        /// Set only on validation failure paths; btnSave_Click reads it only after
        /// checkingDataForSave has returned false.
        /// </summary>
        enmError error;
        /// <summary>
        /// One-based number of the row that failed checkRowValueLength, used only in the
        /// ValueLentgh message.
        /// </summary>
        string errorRowIndex;
        /// <summary>
        /// Field names gathered by checkRowValueLength for the length message; cleared at the start
        /// of each call.
        /// </summary>
        string errorColumn = string.Empty;
        DevExpress.XtraGrid.GridControl gridCntCheq;
        DevExpress.XtraGrid.Views.Grid.GridView gridViewCheq;
        Label lblBank;
        DevExpress.XtraEditors.LabelControl lblDate;
        Label lblDetailCode;
        Label lblDetailDesc;
        Label lblDutyBank;
        DevExpress.XtraEditors.LabelControl lblFromDate;
        Label lblReciverAccountNo;
        Label lblReciverBranchCode;
        DevExpress.XtraEditors.LabelControl lblToDate;
        /// <summary>
        /// Callback registered through addGridDoubleClickEvent; while it is null, double-clicking
        /// the grid does nothing.
        /// </summary>
        GridDoubleClicked gridDoubleClick = null;
        /// <summary>
        /// Last cheque table bound to the grid by loadInfo.
        /// </summary>
        DataTable loadCheqInfo;
        /// <summary>
        /// Wraps the connection passed to the constructor; every database read in the form goes
        /// through its select method.
        /// </summary>
        Query query;
        /// <summary>
        /// Set by setReciverBank on each save; validation and file writing both branch on it, and
        /// the default 0 matches no member.
        /// </summary>
        enmReciverBank reciverBank;
        Services services;
        string strCheqAccountNo = string.Empty;
        string strCheqBranchCode = string.Empty;
        string strCheqBranchName = string.Empty;
        string userCode = string.Empty;
        TextEdit txtDetailCode;
        TextEdit txtDetailDesc;
        TextEdit txtReciverAccountNo;
        TextEdit txtReciverBranchCode;
        AcountExplorer.IDMCalendar txtToDate;
        AcountExplorer.IDMCalendar txtFromDate;
        #endregion "Property"

        #region constructor
        /// <summary>
        /// Order matters here: InitializeComponent must create cmbDutyBank before fillDutyBank
        /// fills it, and query must exist before getDutyBankDataTable runs.
        /// </summary>
        public frmCreateClearDisk(SqlConnection Conn, string userCode)
        {
            DevExpress.XtraEditors.Controls.Localizer.Active = new CustomLocalizer();
            InitializeComponent();

            this.userCode = userCode;
            query = new Query(Conn);
            dutyBank = getDutyBankDataTable(Services.QueryDutyBank);
            fillDutyBank(dutyBank);
        }
        #endregion "constructor"

        #region "GridDoubleClick"
        /// <summary>
        /// Keeps a single callback, and a later call replaces the earlier one.
        /// </summary>
        public void addGridDoubleClickEvent(GridDoubleClicked doubleClickEvent)
        {
            gridDoubleClick = new GridDoubleClicked(doubleClickEvent);
        }
        #endregion

        #region "Events"
        private void btnLoad_Click(object sender, EventArgs e)
        {
            loadInfo();
        }

        /// <summary>
        /// setReciverBank must run first because both the validation and the writer branch on
        /// reciverBank. With the .dat filter selected, the suggested name "Cftb" gets that
        /// extension from the dialog. getSelectedRow is evaluated again after the dialog closes, so
        /// the writer uses a fresh scan of the ticked rows.
        /// </summary>
        private void btnSave_Click(object sender, EventArgs e)
        {
            setReciverBank();
            if (checkingDataForSave(getSelectedRow()))
            {
                using (SaveFileDialog saveDlg = new SaveFileDialog())
                {
                    saveDlg.Filter = "DAT Files (*.dat)|*.dat|Text files (*.txt)|*.txt|All files (*.*)|*.*";
                    saveDlg.FilterIndex = 1;
                    saveDlg.FileName = "Cftb";

                    if (saveDlg.ShowDialog() == DialogResult.OK)
                    {
                        createClearFile(getSelectedRow(), saveDlg.FileName);
                    }
                }
            }
            else
            {
                // Each enmError value selects one message; the chain is read in the same order the
                // checks can fail.
                if (error == enmError.EmptyReciverCode)
                {
                    MessageBox.Show("ابتدا باید بانک واگذارنده انتخاب شود", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                }
                else if (error == enmError.UnSelectedRow)
                {
                    MessageBox.Show("ابتدا باید حداقل یکی از سطرها انتخاب شود", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                }
                else if (error == enmError.EmptyValueSelectedRow)
                {
                    string strMsg = "از ردیف های انتخاب شده دارای مقادیر خالی می باشد";
                    MessageBox.Show(strMsg, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                }
                else if (error == enmError.ReciverBranchCode)
                {
                    string strMsg = "مقدار کد شعبه واگذارنده باید 6 کاراکتری باشد";
                    MessageBox.Show(strMsg, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                }
                else if (error == enmError.ReciverAccountNo)
                {
                    string strMsg = "تعداد کاراکترهای شماره حساب واگذارنده بیش از حد مجاز است";
                    MessageBox.Show(strMsg, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                }
                else if (error == enmError.ValueLentgh)
                {
                    // The column names come from errorColumn and the row number from
                    // errorRowIndex, both filled during checkingDataForSave.
                    MessageBox.Show("تعداد کاراکترهای فیلد " + errorColumn + " ردیف " + errorRowIndex + " بیش از حد مجاز است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                }
            }
        }

        /// <summary>
        /// Checks run in a fixed order and the first failure wins: receiver bank code, then at
        /// least one ticked row, then per-row lengths, then empty values. The length check sets
        /// error itself, while the other failures set it here or in checkingNullOREmptySelectedRow.
        /// getReciverBankCode runs a query on every call, including once per ticked row inside the
        /// loop.
        /// </summary>
        bool checkingDataForSave(List<int> selectedRows)
        {
            if (string.IsNullOrEmpty(getReciverBankCode()))
            {
                error = enmError.EmptyReciverCode;
                return false;
            }

            if (selectedRows == null || selectedRows.Count <= 0)
            {
                error = enmError.UnSelectedRow;
                return false;
            }

            foreach (int currentSelectedRow in selectedRows)
            {
                if (!checkRowValueLength(gridViewCheq.GetRowCellValue(currentSelectedRow, "EconomicCode").ToString(), gridViewCheq.GetRowCellValue(currentSelectedRow, "Account").ToString(), gridViewCheq.GetRowCellValue(currentSelectedRow, "CheqNo").ToString(), gridViewCheq.GetRowCellValue(currentSelectedRow, "BankCode").ToString(), getReciverBankCode(), txtReciverBranchCode.Text, gridViewCheq.GetRowCellValue(currentSelectedRow, "price").ToString(), gridViewCheq.GetRowCellValue(currentSelectedRow, "StrCheqDate").ToString(), txtReciverAccountNo.Text))
                {
                    // Grid row handles start at zero, so handle 2 is reported to the user as row
                    // "3".
                    errorRowIndex = (currentSelectedRow + 1).ToString();
                    return false;
                }
            }

            if (!checkingNullOREmptySelectedRow(selectedRows))
            {
                return false;
            }

            return true;
        }

        /// <summary>
        /// Applies only when reciverBank is Tejarat; for any other value it returns true without
        /// looking at the rows. Each ticked row gets three passes over the same eight values: null,
        /// then empty string, then whitespace only (for example "   "). Any hit sets
        /// EmptyValueSelectedRow and stops at that row.
        /// </summary>
        private bool checkingNullOREmptySelectedRow(List<int> selectedRows)
        {
            foreach (int currentSelectedRow in selectedRows)
            {
                if (reciverBank == enmReciverBank.Tejarat)
                {
                    if (gridViewCheq.GetRowCellValue(currentSelectedRow, "EconomicCode") == null || gridViewCheq.GetRowCellValue(currentSelectedRow, "Account") == null || gridViewCheq.GetRowCellValue(currentSelectedRow, "CheqNo") == null || txtReciverBranchCode.Text == null || gridViewCheq.GetRowCellValue(currentSelectedRow, "BankCode") == null || gridViewCheq.GetRowCellValue(currentSelectedRow, "price") == null || gridViewCheq.GetRowCellValue(currentSelectedRow, "StrCheqDate") == null || txtReciverAccountNo.Text == null)
                    {
                        error = enmError.EmptyValueSelectedRow;
                        return false;
                    }
                    if (string.IsNullOrEmpty(gridViewCheq.GetRowCellValue(currentSelectedRow, "EconomicCode").ToString()) || string.IsNullOrEmpty(gridViewCheq.GetRowCellValue(currentSelectedRow, "Account").ToString()) || string.IsNullOrEmpty(gridViewCheq.GetRowCellValue(currentSelectedRow, "CheqNo").ToString()) || string.IsNullOrEmpty(txtReciverBranchCode.Text) || string.IsNullOrEmpty(gridViewCheq.GetRowCellValue(currentSelectedRow, "BankCode").ToString()) || string.IsNullOrEmpty(gridViewCheq.GetRowCellValue(currentSelectedRow, "price").ToString()) || string.IsNullOrEmpty(gridViewCheq.GetRowCellValue(currentSelectedRow, "StrCheqDate").ToString()) || string.IsNullOrEmpty(txtReciverAccountNo.Text))
                    {
                        error = enmError.EmptyValueSelectedRow;
                        return false;
                    }
                    if (gridViewCheq.GetRowCellValue(currentSelectedRow, "EconomicCode").ToString().IsNullOrWhiteSpace() || gridViewCheq.GetRowCellValue(currentSelectedRow, "Account").ToString().IsNullOrWhiteSpace() || gridViewCheq.GetRowCellValue(currentSelectedRow, "CheqNo").ToString().IsNullOrWhiteSpace() || txtReciverBranchCode.Text.IsNullOrWhiteSpace() || gridViewCheq.GetRowCellValue(currentSelectedRow, "BankCode").ToString().IsNullOrWhiteSpace() || gridViewCheq.GetRowCellValue(currentSelectedRow, "price").ToString().IsNullOrWhiteSpace() || gridViewCheq.GetRowCellValue(currentSelectedRow, "StrCheqDate").ToString().IsNullOrWhiteSpace() || txtReciverAccountNo.Text.IsNullOrWhiteSpace())
                    {
                        error = enmError.EmptyValueSelectedRow;
                        return false;
                    }
                }
            }

            return true;
        }

        /// <summary>
        /// Receives all nine fields of a row, but the only test made is on reciverBranchCode, and
        /// only for Tejarat: its length must be exactly 6, so "12345" or "1234567" fails. A failure
        /// sets error to ReciverBranchCode and returns false.
        /// </summary>
        private bool checkRowValueLength(string cheqBranchCode, string cheqAccountNo, string cheqNo, string cheqBankCode, string reciverBankCode, string reciverBranchCode, string cheqPrice, string cheqDate, string reciverAccountNo)
        {
            errorColumn = string.Empty;

            if (reciverBank == enmReciverBank.Tejarat)
            {
                if (reciverBranchCode.Length != 6)
                {
                    // Names are added with a leading separator so that several failing fields
                    // could be joined into one string.
                    errorColumn += " و کد شعبه واگذارنده ";
                    error = enmError.ReciverBranchCode;
                }

                // Strips spaces and the separator character from both ends, so a single name
                // carries no dangling separator.
                errorColumn = errorColumn.TrimStart(' ', 'و').TrimEnd(' ', 'و');

                if (!string.IsNullOrEmpty(errorColumn))
                {
                    return false;
                }
            }

            return true;
        }

        private void cmbDutyBank_SelectedIndexChanged(object sender, EventArgs e)
        {
            string providerBankCode = ((ComboBoxItem)cmbDutyBank.SelectedItem).Key;
            string strBanks = Services.QueryBanks.Replace("@ProviderBankCode", providerBankCode);
            Banks = getBanksDataTable(strBanks);
            fillBank(Banks);
        }

        /// <summary>
        /// Opens the file with append set to false, so an existing file is overwritten, and writes
        /// one line per ticked row in grid order. When reciverBank is not Tejarat the method writes
        /// nothing and creates no file.
        /// </summary>
        private void createClearFile(List<int> selectedRows, string path)
        {
            if (reciverBank == enmReciverBank.Tejarat)
            {
                using (StreamWriter fileContent = new StreamWriter(path, false))
                {
                    foreach (int currentSelectedRow in selectedRows)
                    {
                        fileContent.WriteLine(createTejaratClear(gridViewCheq.GetRowCellValue(currentSelectedRow, "EconomicCode").ToString(), gridViewCheq.GetRowCellValue(currentSelectedRow, "Account").ToString(), gridViewCheq.GetRowCellValue(currentSelectedRow, "CheqNo").ToString(), gridViewCheq.GetRowCellValue(currentSelectedRow, "BankCode").ToString(), getReciverBankCode(), txtReciverBranchCode.Text, gridViewCheq.GetRowCellValue(currentSelectedRow, "price").ToString(), gridViewCheq.GetRowCellValue(currentSelectedRow, "StrCheqDate").ToString(), txtReciverAccountNo.Text));
                    }
                }
            }
        }

        /// <summary>
        /// Builds one fixed-width record. Each field first keeps only its rightmost N characters,
        /// then is trimmed and left-padded with '0' to N: cheque branch 8, accounts 10, cheque
        /// number 6, bank codes 2, price 13. For example, cheque number "1234567" becomes "234567",
        /// and "42" becomes "000042". The receiver branch code is only trimmed, so its width rests
        /// on the 6-character check. With a six-character branch code and a date written as
        /// "1234/56/78", the record is 6+10+6+2+8+2+13+6+10 = 63 characters.
        /// </summary>
        private string createTejaratClear(string cheqBranchCode, string cheqAccountNo, string cheqNo, string cheqBankCode, string reciverBankCode, string reciverBranchCode, string cheqPrice, string cheqDate, string reciverAccountNo)
        {
            if (cheqBranchCode.Length > 8)
            {
                cheqBranchCode = cheqBranchCode.Substring(cheqBranchCode.Length - 8);
            }
            if (cheqAccountNo.Length > 10)
            {
                cheqAccountNo = cheqAccountNo.Substring(cheqAccountNo.Length - 10);
            }
            if (cheqNo.Length > 6)
            {
                cheqNo = cheqNo.Substring(cheqNo.Length - 6);
            }
            if (cheqBankCode.Length > 2)
            {
                cheqBankCode = cheqBankCode.Substring(cheqBankCode.Length - 2);
            }
            if (reciverBankCode.Length > 2)
            {
                reciverBankCode = reciverBankCode.Substring(reciverBankCode.Length - 2);
            }
            if (cheqPrice.Length > 13)
            {
                cheqPrice = cheqPrice.Substring(cheqPrice.Length - 13);
            }
            if (reciverAccountNo.Length > 10)
            {
                reciverAccountNo = reciverAccountNo.Substring(reciverAccountNo.Length - 10);
            }

            // Trimming comes after the cut, so trailing spaces count toward the rightmost
            // characters that are kept.
            cheqBranchCode = cheqBranchCode.Trim().PadLeft(8, '0');
            cheqAccountNo = cheqAccountNo.Trim().PadLeft(10, '0');
            cheqNo = cheqNo.Trim().PadLeft(6, '0');
            cheqBankCode = cheqBankCode.Trim().PadLeft(2, '0');
            reciverBankCode = reciverBankCode.Trim().PadLeft(2, '0');
            cheqPrice = cheqPrice.Trim().PadLeft(13, '0');
            // Slashes are removed and the first two characters dropped, so "1234/56/78" becomes
            // "12345678" and then "345678". The value must hold at least two characters for
            // Substring(2).
            cheqDate = cheqDate.Trim().Replace("/", "");
            cheqDate = cheqDate.Substring(2);
            reciverAccountNo = reciverAccountNo.Trim().PadLeft(10, '0');
            reciverBranchCode = reciverBranchCode.Trim();
            // Field order in the record: receiver branch, receiver account, cheque number, cheque
            // bank code, cheque branch (taken from the EconomicCode column), receiver bank code,
            // price, date, cheque account.
            return (reciverBranchCode + reciverAccountNo + cheqNo + cheqBankCode + cheqBranchCode + reciverBankCode + cheqPrice + cheqDate + cheqAccountNo);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Binds by name and code. loadInfo later splits chkBank.Text on commas to build the
        /// bank-name filter.
        /// </summary>
        private void fillBank(DataTable dutyBankQuery)
        {
            chkBank.Properties.DataSource = dutyBankQuery;
            chkBank.Properties.DisplayMember = Generals.BankNameFieldName;
            chkBank.Properties.ValueMember = Generals.CodeFieldName;
        }

        /// <summary>
        /// Each item carries the bank code as Key and the name as display text; the Key later feeds
        /// the queries and setReciverBank.
        /// </summary>
        private void fillDutyBank(DataTable dutyBankQuery)
        {
            for (int i = 0; i < dutyBankQuery.Rows.Count; i++)
            {
                cmbDutyBank.Properties.Items.Add(new ComboBoxItem(dutyBankQuery.Rows[i][Generals.BankCodeFieldName].ToString(), dutyBankQuery.Rows[i][Generals.BankNameFieldName].ToString()));
            }
        }

        /// <summary>
        /// The data source is detached and the columns cleared first, so the columns are
        /// regenerated from the new table instead of keeping the previous layout. Only the
        /// SelectedRow, EconomicCode and Manager columns are made editable, looked up by their
        /// captions. Contains auto-filtering is set per column only when rows exist; otherwise the
        /// view stretches its columns to the grid width.
        /// </summary>
        private void fillGridCheq(DataTable cheqInfoDatatable)
        {
            gridCntCheq.DataSource = null;
            gridViewCheq.Columns.Clear();
            gridCntCheq.DataSource = cheqInfoDatatable;

            setGridCaption(gridViewCheq);

            gridCntCheq.RefreshDataSource();

            Generals.gridColumnsEditable(gridViewCheq, new string[] { Generals.getColumnCaption("SelectedRow"), Generals.getColumnCaption("EconomicCode"), Generals.getColumnCaption("Manager") });
            gridViewCheq.BestFitColumns();

            if (gridViewCheq.RowCount > 0)
            {
                gridViewCheq.OptionsView.ColumnAutoWidth = false;

                Collection<string> colName = getColumName(gridViewCheq);
                foreach (string ColsName in colName)
                {
                    gridViewCheq.Columns[ColsName].OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains;
                }
            }
            else
            {
                gridViewCheq.OptionsView.ColumnAutoWidth = true;
            }
        }

        private void frmCreateClearDisk_Load(object sender, EventArgs e)
        {

        }

        private DataTable getBanksDataTable(string strBankQuery)
        {
            return query.select(strBankQuery);
        }

        /// <summary>
        /// The Boolean SelectedRow column is added before the Merge, so it comes first and survives
        /// the merge. Every row is then set to "FALSE" in that Boolean column. Without this, the
        /// cells would be DBNull, read as an empty string, and Convert.ToBoolean in getSelectedRow
        /// would throw.
        /// </summary>
        private DataTable getCheqInfoDataTable(string strCheqInfo)
        {
            DataTable dtCheqInfo = new DataTable();
            dtCheqInfo.Columns.Add("SelectedRow", Type.GetType("System.Boolean"));
            dtCheqInfo.Merge(query.select(strCheqInfo));
            dtCheqInfo.Rows.Cast<DataRow>().ToList().ForEach(r => r.SetField<string>("SelectedRow", "FALSE"));
            return dtCheqInfo;
        }

        /// <summary>
        /// Returns field names in column collection order, hidden columns included; getRowValue
        /// uses the same order.
        /// </summary>
        private Collection<string> getColumName(DevExpress.XtraGrid.Views.Grid.GridView grid)
        {
            Collection<string> gridColumnsName = new Collection<string>();

            for (int i = 0; i < grid.Columns.Count; i++)
            {
                gridColumnsName.Add(grid.Columns[i].FieldName);
            }

            return gridColumnsName;
        }

        private DataTable getDutyBankDataTable(string strBankQuery)
        {
            return query.select(strBankQuery);
        }

        /// <summary>
        /// Appends a filter to QueryBanks and substitutes the provider key for both placeholders,
        /// then returns the Code of the first row. It returns an empty string when no provider is
        /// selected, which checkingDataForSave reports as EmptyReciverCode.
        /// </summary>
        private string getReciverBankCode()
        {
            string reciverBankCode = string.Empty;

            if (cmbDutyBank.SelectedItem != null && !string.IsNullOrEmpty(cmbDutyBank.SelectedItem.ToString()))
            {
                string providerBankCode = ((ComboBoxItem)cmbDutyBank.SelectedItem).Key;
                string strBanks = (Services.QueryBanks + " AND ReckBank_FK=@ReckBankCode").Replace("@ProviderBankCode", providerBankCode).Replace("@ReckBankCode", providerBankCode);
                reciverBankCode = query.select(strBanks).Rows[0]["Code"].ToString();
            }

            return reciverBankCode;
        }

        /// <summary>
        /// Reads the focused row in the same column order as getColumName, so names and values line
        /// up index by index.
        /// </summary>
        private Collection<string> getRowValue(DevExpress.XtraGrid.Views.Grid.GridView grid)
        {
            Collection<string> gridColumnsName = new Collection<string>();

            for (int i = 0; i < grid.Columns.Count; i++)
            {
                string currentColumName = grid.Columns[i].FieldName;
                gridColumnsName.Add(grid.GetRowCellValue(grid.FocusedRowHandle, currentColumName).ToString());
            }

            return gridColumnsName;
        }

        /// <summary>
        /// Scans every row handle from 0 to RowCount-1 and keeps those whose SelectedRow reads as
        /// true, in grid order.
        /// </summary>
        private List<int> getSelectedRow()
        {
            List<int> displayerRow = new List<int>();
            for (int i = 0; i < gridViewCheq.RowCount; i++)
            {
                if (Convert.ToBoolean(gridViewCheq.GetRowCellValue(i, "SelectedRow").ToString()))
                {
                    displayerRow.Add(i);
                }
            }
            return displayerRow;
        }

        private void gridViewCheq_CellValueChanged(object sender, CellValueChangedEventArgs e)
        {
        }

        /// <summary>
        /// Fires only when the focused row handle is greater than zero and a callback is
        /// registered; it passes the column names together with the matching values of the focused
        /// row.
        /// </summary>
        private void gridViewCheq_DoubleClick(object sender, EventArgs e)
        {
            if (gridViewCheq.FocusedRowHandle > 0)
            {
                if (gridDoubleClick != null)
                {
                    DelegateParameters delegatePara = new DelegateParameters();

                    delegatePara.FieldsName = getColumName(gridViewCheq);
                    delegatePara.FieldsValues = getRowValue(gridViewCheq);

                    gridDoubleClick(delegatePara);
                }
            }
        }

        /// <summary>
        /// Enter moves the focus one row down; any exception from setting the handle is swallowed.
        /// </summary>
        private void gridViewCheq_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                try
                {
                    gridViewCheq.FocusedRowHandle = gridViewCheq.FocusedRowHandle + 1;
                }
                catch
                { }
            }
        }

        private void gridViewCheq_RowUpdated(object sender, DevExpress.XtraGrid.Views.Base.RowObjectEventArgs e)
        {
        }

        /// <summary>
        /// Lays out the top panel with provider and receiver details, the filter panel below it,
        /// the bottom save panel and the fill grid, and wires the click, key, leave and grid events
        /// the rest of the class relies on.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.dockManager1 = new DevExpress.XtraBars.Docking.DockManager(this.components);
            this.dockPanelDutyBank = new DevExpress.XtraBars.Docking.DockPanel();
            this.dockPanel1_Container = new DevExpress.XtraBars.Docking.ControlContainer();
            this.txtDetailDesc = new DevExpress.XtraEditors.TextEdit();
            this.lblReciverAccountNo = new System.Windows.Forms.Label();
            this.lblDetailDesc = new System.Windows.Forms.Label();
            this.lblReciverBranchCode = new System.Windows.Forms.Label();
            this.lblDetailCode = new System.Windows.Forms.Label();
            this.cmbDutyBank = new DevExpress.XtraEditors.ComboBoxEdit();
            this.txtReciverAccountNo = new DevExpress.XtraEditors.TextEdit();
            this.lblDutyBank = new System.Windows.Forms.Label();
            this.txtReciverBranchCode = new DevExpress.XtraEditors.TextEdit();
            this.txtDetailCode = new DevExpress.XtraEditors.TextEdit();
            this.dockPanelFilter = new DevExpress.XtraBars.Docking.DockPanel();
            this.dockPanel2_Container = new DevExpress.XtraBars.Docking.ControlContainer();
            this.chkBank = new DevExpress.XtraEditors.CheckedComboBoxEdit();
            this.btnLoad = new DevExpress.XtraEditors.SimpleButton();
            this.lblDate = new DevExpress.XtraEditors.LabelControl();
            this.lblToDate = new DevExpress.XtraEditors.LabelControl();
            this.lblFromDate = new DevExpress.XtraEditors.LabelControl();
            this.lblBank = new System.Windows.Forms.Label();
            this.dockPanelRegister = new DevExpress.XtraBars.Docking.DockPanel();
            this.dockPanel3_Container = new DevExpress.XtraBars.Docking.ControlContainer();
            this.btnSave = new DevExpress.XtraEditors.SimpleButton();
            this.gridCntCheq = new DevExpress.XtraGrid.GridControl();
            this.gridViewCheq = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.txtToDate = new AcountExplorer.IDMCalendar();
            this.txtFromDate = new AcountExplorer.IDMCalendar();
            ((System.ComponentModel.ISupportInitialize)(this.dockManager1)).BeginInit();
            this.dockPanelDutyBank.SuspendLayout();
            this.dockPanel1_Container.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtDetailDesc.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDutyBank.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtReciverAccountNo.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtReciverBranchCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDetailCode.Properties)).BeginInit();
            this.dockPanelFilter.SuspendLayout();
            this.dockPanel2_Container.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkBank.Properties)).BeginInit();
            this.dockPanelRegister.SuspendLayout();
            this.dockPanel3_Container.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridCntCheq)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridViewCheq)).BeginInit();
            this.SuspendLayout();
            // 
            // dockManager1
            // 
            this.dockManager1.Form = this;
            this.dockManager1.RootPanels.AddRange(new DevExpress.XtraBars.Docking.DockPanel[] {
            this.dockPanelDutyBank,
            this.dockPanelFilter,
            this.dockPanelRegister});
            this.dockManager1.TopZIndexControls.AddRange(new string[] {
            "DevExpress.XtraBars.BarDockControl",
            "DevExpress.XtraBars.StandaloneBarDockControl",
            "System.Windows.Forms.StatusBar",
            "System.Windows.Forms.MenuStrip",
            "System.Windows.Forms.StatusStrip",
            "DevExpress.XtraBars.Ribbon.RibbonStatusBar",
            "DevExpress.XtraBars.Ribbon.RibbonControl"});
            // 
            // dockPanelDutyBank
            // 
            this.dockPanelDutyBank.Controls.Add(this.dockPanel1_Container);
            this.dockPanelDutyBank.Dock = DevExpress.XtraBars.Docking.DockingStyle.Top;
            this.dockPanelDutyBank.ID = new System.Guid("79c1a9c2-fd53-4aa8-956a-7758da96d1da");
            this.dockPanelDutyBank.Location = new System.Drawing.Point(0, 0);
            this.dockPanelDutyBank.Name = "dockPanelDutyBank";
            this.dockPanelDutyBank.Options.AllowDockAsTabbedDocument = false;
            this.dockPanelDutyBank.Options.AllowDockBottom = false;
            this.dockPanelDutyBank.Options.AllowDockFill = false;
            this.dockPanelDutyBank.Options.AllowDockLeft = false;
            this.dockPanelDutyBank.Options.AllowDockRight = false;
            this.dockPanelDutyBank.Options.AllowFloating = false;
            this.dockPanelDutyBank.Options.FloatOnDblClick = false;
            this.dockPanelDutyBank.Options.ShowAutoHideButton = false;
            this.dockPanelDutyBank.Options.ShowCloseButton = false;
            this.dockPanelDutyBank.OriginalSize = new System.Drawing.Size(200, 114);
            this.dockPanelDutyBank.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.dockPanelDutyBank.Size = new System.Drawing.Size(781, 114);
            // 
            // dockPanel1_Container
            // 
            this.dockPanel1_Container.Controls.Add(this.txtDetailDesc);
            this.dockPanel1_Container.Controls.Add(this.lblReciverAccountNo);
            this.dockPanel1_Container.Controls.Add(this.lblDetailDesc);
            this.dockPanel1_Container.Controls.Add(this.lblReciverBranchCode);
            this.dockPanel1_Container.Controls.Add(this.lblDetailCode);
            this.dockPanel1_Container.Controls.Add(this.cmbDutyBank);
            this.dockPanel1_Container.Controls.Add(this.txtReciverAccountNo);
            this.dockPanel1_Container.Controls.Add(this.lblDutyBank);
            this.dockPanel1_Container.Controls.Add(this.txtReciverBranchCode);
            this.dockPanel1_Container.Controls.Add(this.txtDetailCode);
            this.dockPanel1_Container.Location = new System.Drawing.Point(4, 23);
            this.dockPanel1_Container.Name = "dockPanel1_Container";
            this.dockPanel1_Container.Size = new System.Drawing.Size(773, 87);
            this.dockPanel1_Container.TabIndex = 0;
            // 
            // txtDetailDesc
            // 
            this.txtDetailDesc.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.txtDetailDesc.Location = new System.Drawing.Point(3, 31);
            this.txtDetailDesc.Name = "txtDetailDesc";
            this.txtDetailDesc.Properties.Appearance.BackColor = System.Drawing.Color.White;
            this.txtDetailDesc.Properties.Appearance.Options.UseBackColor = true;
            this.txtDetailDesc.Properties.MaxLength = 200;
            this.txtDetailDesc.Properties.ReadOnly = true;
            this.txtDetailDesc.Size = new System.Drawing.Size(398, 20);
            this.txtDetailDesc.TabIndex = 2;
            // 
            // lblReciverAccountNo
            // 
            this.lblReciverAccountNo.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblReciverAccountNo.AutoSize = true;
            this.lblReciverAccountNo.Location = new System.Drawing.Point(407, 62);
            this.lblReciverAccountNo.Name = "lblReciverAccountNo";
            this.lblReciverAccountNo.Size = new System.Drawing.Size(118, 13);
            this.lblReciverAccountNo.TabIndex = 0;
            this.lblReciverAccountNo.Text = "شماره حساب واگذارنده:";
            // 
            // lblDetailDesc
            // 
            this.lblDetailDesc.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblDetailDesc.AutoSize = true;
            this.lblDetailDesc.Location = new System.Drawing.Point(458, 34);
            this.lblDetailDesc.Name = "lblDetailDesc";
            this.lblDetailDesc.Size = new System.Drawing.Size(67, 13);
            this.lblDetailDesc.TabIndex = 0;
            this.lblDetailDesc.Text = "شرح تفصیل:";
            // 
            // lblReciverBranchCode
            // 
            this.lblReciverBranchCode.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblReciverBranchCode.AutoSize = true;
            this.lblReciverBranchCode.Location = new System.Drawing.Point(678, 62);
            this.lblReciverBranchCode.Name = "lblReciverBranchCode";
            this.lblReciverBranchCode.Size = new System.Drawing.Size(95, 13);
            this.lblReciverBranchCode.TabIndex = 0;
            this.lblReciverBranchCode.Text = "کد شعبه واگذارنده:";
            // 
            // lblDetailCode
            // 
            this.lblDetailCode.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblDetailCode.AutoSize = true;
            this.lblDetailCode.Location = new System.Drawing.Point(722, 34);
            this.lblDetailCode.Name = "lblDetailCode";
            this.lblDetailCode.Size = new System.Drawing.Size(51, 13);
            this.lblDetailCode.TabIndex = 0;
            this.lblDetailCode.Text = "کد تفصیل";
            // 
            // cmbDutyBank
            // 
            this.cmbDutyBank.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.cmbDutyBank.Location = new System.Drawing.Point(3, 5);
            this.cmbDutyBank.Name = "cmbDutyBank";
            this.cmbDutyBank.Properties.Appearance.Options.UseTextOptions = true;
            this.cmbDutyBank.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.cmbDutyBank.Properties.AppearanceDisabled.Options.UseTextOptions = true;
            this.cmbDutyBank.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.cmbDutyBank.Properties.AppearanceDropDown.Options.UseTextOptions = true;
            this.cmbDutyBank.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.cmbDutyBank.Properties.AppearanceFocused.Options.UseTextOptions = true;
            this.cmbDutyBank.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.cmbDutyBank.Properties.AppearanceReadOnly.Options.UseTextOptions = true;
            this.cmbDutyBank.Properties.AppearanceReadOnly.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.cmbDutyBank.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.cmbDutyBank.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor;
            this.cmbDutyBank.Size = new System.Drawing.Size(675, 20);
            this.cmbDutyBank.TabIndex = 0;
            this.cmbDutyBank.SelectedIndexChanged += new System.EventHandler(this.cmbDutyBank_SelectedIndexChanged);
            // 
            // txtReciverAccountNo
            // 
            this.txtReciverAccountNo.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.txtReciverAccountNo.Location = new System.Drawing.Point(251, 59);
            this.txtReciverAccountNo.Name = "txtReciverAccountNo";
            this.txtReciverAccountNo.Properties.Appearance.BackColor = System.Drawing.Color.White;
            this.txtReciverAccountNo.Properties.Appearance.Options.UseBackColor = true;
            this.txtReciverAccountNo.Properties.Appearance.Options.UseTextOptions = true;
            this.txtReciverAccountNo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.txtReciverAccountNo.Properties.AppearanceDisabled.Options.UseTextOptions = true;
            this.txtReciverAccountNo.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.txtReciverAccountNo.Properties.AppearanceFocused.Options.UseTextOptions = true;
            this.txtReciverAccountNo.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.txtReciverAccountNo.Properties.AppearanceReadOnly.Options.UseTextOptions = true;
            this.txtReciverAccountNo.Properties.AppearanceReadOnly.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.txtReciverAccountNo.Properties.ReadOnly = true;
            this.txtReciverAccountNo.Size = new System.Drawing.Size(150, 20);
            this.txtReciverAccountNo.TabIndex = 4;
            // 
            // lblDutyBank
            // 
            this.lblDutyBank.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblDutyBank.AutoSize = true;
            this.lblDutyBank.Location = new System.Drawing.Point(683, 8);
            this.lblDutyBank.Name = "lblDutyBank";
            this.lblDutyBank.Size = new System.Drawing.Size(90, 13);
            this.lblDutyBank.TabIndex = 0;
            this.lblDutyBank.Text = "نام بانک واگذارنده:";
            // 
            // txtReciverBranchCode
            // 
            this.txtReciverBranchCode.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.txtReciverBranchCode.Location = new System.Drawing.Point(531, 59);
            this.txtReciverBranchCode.Name = "txtReciverBranchCode";
            this.txtReciverBranchCode.Properties.Appearance.BackColor = System.Drawing.Color.White;
            this.txtReciverBranchCode.Properties.Appearance.Options.UseBackColor = true;
            this.txtReciverBranchCode.Properties.Appearance.Options.UseTextOptions = true;
            this.txtReciverBranchCode.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.txtReciverBranchCode.Properties.AppearanceDisabled.Options.UseTextOptions = true;
            this.txtReciverBranchCode.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.txtReciverBranchCode.Properties.AppearanceFocused.Options.UseTextOptions = true;
            this.txtReciverBranchCode.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.txtReciverBranchCode.Properties.AppearanceReadOnly.Options.UseTextOptions = true;
            this.txtReciverBranchCode.Properties.AppearanceReadOnly.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.txtReciverBranchCode.Properties.ReadOnly = true;
            this.txtReciverBranchCode.Size = new System.Drawing.Size(147, 20);
            this.txtReciverBranchCode.TabIndex = 3;
            // 
            // txtDetailCode
            // 
            this.txtDetailCode.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.txtDetailCode.Location = new System.Drawing.Point(531, 31);
            this.txtDetailCode.Name = "txtDetailCode";
            this.txtDetailCode.Properties.Appearance.Options.UseTextOptions = true;
            this.txtDetailCode.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.txtDetailCode.Properties.AppearanceDisabled.Options.UseTextOptions = true;
            this.txtDetailCode.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.txtDetailCode.Properties.AppearanceFocused.Options.UseTextOptions = true;
            this.txtDetailCode.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.txtDetailCode.Properties.AppearanceReadOnly.Options.UseTextOptions = true;
            this.txtDetailCode.Properties.AppearanceReadOnly.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.txtDetailCode.Size = new System.Drawing.Size(147, 20);
            this.txtDetailCode.TabIndex = 1;
            this.txtDetailCode.KeyDown += new System.Windows.Forms.KeyEventHandler(this.txtDetailCode_KeyDown);
            this.txtDetailCode.Leave += new System.EventHandler(this.txtDetailCode_Leave);
            // 
            // dockPanelFilter
            // 
            this.dockPanelFilter.Controls.Add(this.dockPanel2_Container);
            this.dockPanelFilter.Dock = DevExpress.XtraBars.Docking.DockingStyle.Top;
            this.dockPanelFilter.ID = new System.Guid("ef25f49a-66f6-400a-85d2-6659218e5832");
            this.dockPanelFilter.Location = new System.Drawing.Point(0, 114);
            this.dockPanelFilter.Name = "dockPanelFilter";
            this.dockPanelFilter.Options.AllowDockAsTabbedDocument = false;
            this.dockPanelFilter.Options.AllowDockBottom = false;
            this.dockPanelFilter.Options.AllowDockFill = false;
            this.dockPanelFilter.Options.AllowDockLeft = false;
            this.dockPanelFilter.Options.AllowDockRight = false;
            this.dockPanelFilter.Options.AllowFloating = false;
            this.dockPanelFilter.Options.FloatOnDblClick = false;
            this.dockPanelFilter.Options.ShowCloseButton = false;
            this.dockPanelFilter.Options.ShowMaximizeButton = false;
            this.dockPanelFilter.OriginalSize = new System.Drawing.Size(200, 72);
            this.dockPanelFilter.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.dockPanelFilter.Size = new System.Drawing.Size(781, 72);
            this.dockPanelFilter.TabStop = false;
            this.dockPanelFilter.Text = "فیلتر";
            // 
            // dockPanel2_Container
            // 
            this.dockPanel2_Container.Controls.Add(this.txtToDate);
            this.dockPanel2_Container.Controls.Add(this.txtFromDate);
            this.dockPanel2_Container.Controls.Add(this.chkBank);
            this.dockPanel2_Container.Controls.Add(this.btnLoad);
            this.dockPanel2_Container.Controls.Add(this.lblDate);
            this.dockPanel2_Container.Controls.Add(this.lblToDate);
            this.dockPanel2_Container.Controls.Add(this.lblFromDate);
            this.dockPanel2_Container.Controls.Add(this.lblBank);
            this.dockPanel2_Container.Location = new System.Drawing.Point(4, 23);
            this.dockPanel2_Container.Name = "dockPanel2_Container";
            this.dockPanel2_Container.Size = new System.Drawing.Size(773, 45);
            this.dockPanel2_Container.TabIndex = 0;
            // 
            // chkBank
            // 
            this.chkBank.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.chkBank.Location = new System.Drawing.Point(477, 7);
            this.chkBank.Name = "chkBank";
            this.chkBank.Properties.Appearance.Options.UseTextOptions = true;
            this.chkBank.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.chkBank.Properties.AppearanceDropDown.Options.UseTextOptions = true;
            this.chkBank.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.chkBank.Properties.AppearanceFocused.Options.UseTextOptions = true;
            this.chkBank.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.chkBank.Properties.AppearanceReadOnly.Options.UseTextOptions = true;
            this.chkBank.Properties.AppearanceReadOnly.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.chkBank.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.chkBank.Properties.PopupFormSize = new System.Drawing.Size(0, 150);
            this.chkBank.Size = new System.Drawing.Size(212, 20);
            this.chkBank.TabIndex = 0;
            // 
            // btnLoad
            // 
            this.btnLoad.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnLoad.Appearance.Options.UseTextOptions = true;
            this.btnLoad.Location = new System.Drawing.Point(3, 6);
            this.btnLoad.Name = "btnLoad";
            this.btnLoad.Size = new System.Drawing.Size(75, 22);
            this.btnLoad.TabIndex = 3;
            this.btnLoad.Text = "بارگذاری";
            this.btnLoad.Click += new System.EventHandler(this.btnLoad_Click);
            // 
            // lblDate
            // 
            this.lblDate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblDate.Location = new System.Drawing.Point(373, 11);
            this.lblDate.Name = "lblDate";
            this.lblDate.Size = new System.Drawing.Size(99, 13);
            this.lblDate.TabIndex = 6;
            this.lblDate.Text = "تاریخ واگذاری به بانک:";
            // 
            // lblToDate
            // 
            this.lblToDate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblToDate.Location = new System.Drawing.Point(214, 11);
            this.lblToDate.Name = "lblToDate";
            this.lblToDate.Size = new System.Drawing.Size(6, 13);
            this.lblToDate.TabIndex = 6;
            this.lblToDate.Text = "تا";
            // 
            // lblFromDate
            // 
            this.lblFromDate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblFromDate.Location = new System.Drawing.Point(359, 11);
            this.lblFromDate.Name = "lblFromDate";
            this.lblFromDate.Size = new System.Drawing.Size(7, 13);
            this.lblFromDate.TabIndex = 6;
            this.lblFromDate.Text = "از";
            // 
            // lblBank
            // 
            this.lblBank.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.lblBank.AutoSize = true;
            this.lblBank.Location = new System.Drawing.Point(723, 11);
            this.lblBank.Name = "lblBank";
            this.lblBank.Size = new System.Drawing.Size(47, 13);
            this.lblBank.TabIndex = 0;
            this.lblBank.Text = "نام بانک:";
            // 
            // dockPanelRegister
            // 
            this.dockPanelRegister.Controls.Add(this.dockPanel3_Container);
            this.dockPanelRegister.Dock = DevExpress.XtraBars.Docking.DockingStyle.Bottom;
            this.dockPanelRegister.ID = new System.Guid("2f9d38b5-6454-47bb-a3f7-27a9bbd4ade2");
            this.dockPanelRegister.Location = new System.Drawing.Point(0, 458);
            this.dockPanelRegister.Name = "dockPanelRegister";
            this.dockPanelRegister.Options.AllowDockAsTabbedDocument = false;
            this.dockPanelRegister.Options.AllowDockFill = false;
            this.dockPanelRegister.Options.AllowDockLeft = false;
            this.dockPanelRegister.Options.AllowDockRight = false;
            this.dockPanelRegister.Options.AllowDockTop = false;
            this.dockPanelRegister.Options.AllowFloating = false;
            this.dockPanelRegister.Options.FloatOnDblClick = false;
            this.dockPanelRegister.Options.ShowAutoHideButton = false;
            this.dockPanelRegister.Options.ShowCloseButton = false;
            this.dockPanelRegister.Options.ShowMaximizeButton = false;
            this.dockPanelRegister.OriginalSize = new System.Drawing.Size(200, 53);
            this.dockPanelRegister.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.dockPanelRegister.Size = new System.Drawing.Size(781, 53);
            this.dockPanelRegister.TabStop = false;
            this.dockPanelRegister.Text = "ثبت";
            // 
            // dockPanel3_Container
            // 
            this.dockPanel3_Container.Controls.Add(this.btnSave);
            this.dockPanel3_Container.Location = new System.Drawing.Point(4, 23);
            this.dockPanel3_Container.Name = "dockPanel3_Container";
            this.dockPanel3_Container.Size = new System.Drawing.Size(773, 26);
            this.dockPanel3_Container.TabIndex = 0;
            // 
            // btnSave
            // 
            this.btnSave.Appearance.Options.UseTextOptions = true;
            this.btnSave.Location = new System.Drawing.Point(2, 2);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(88, 23);
            this.btnSave.TabIndex = 0;
            this.btnSave.Text = "ذخیره";
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // gridCntCheq
            // 
            this.gridCntCheq.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridCntCheq.Font = new System.Drawing.Font("Tahoma", 8.24F);
            this.gridCntCheq.Location = new System.Drawing.Point(0, 186);
            this.gridCntCheq.MainView = this.gridViewCheq;
            this.gridCntCheq.Name = "gridCntCheq";
            this.gridCntCheq.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.gridCntCheq.Size = new System.Drawing.Size(781, 272);
            this.gridCntCheq.TabIndex = 6;
            this.gridCntCheq.TabStop = false;
            this.gridCntCheq.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gridViewCheq});
            // 
            // gridViewCheq
            // 
            this.gridViewCheq.Appearance.FilterPanel.Options.UseTextOptions = true;
            this.gridViewCheq.Appearance.FilterPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.gridViewCheq.Appearance.FocusedRow.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridViewCheq.Appearance.FocusedRow.Options.UseFont = true;
            this.gridViewCheq.Appearance.FooterPanel.Options.UseTextOptions = true;
            this.gridViewCheq.Appearance.FooterPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gridViewCheq.Appearance.GroupFooter.Options.UseTextOptions = true;
            this.gridViewCheq.Appearance.GroupPanel.Options.UseTextOptions = true;
            this.gridViewCheq.Appearance.GroupPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.gridViewCheq.Appearance.GroupRow.Options.UseTextOptions = true;
            this.gridViewCheq.Appearance.GroupRow.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.gridViewCheq.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gridViewCheq.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.gridViewCheq.Appearance.Preview.Options.UseTextOptions = true;
            this.gridViewCheq.Appearance.Preview.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.gridViewCheq.Appearance.Row.Font = new System.Drawing.Font("Tahoma", 9F);
            this.gridViewCheq.Appearance.Row.Options.UseFont = true;
            this.gridViewCheq.Appearance.Row.Options.UseTextOptions = true;
            this.gridViewCheq.Appearance.Row.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.gridViewCheq.AppearancePrint.GroupRow.Options.UseTextOptions = true;
            this.gridViewCheq.AppearancePrint.GroupRow.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.gridViewCheq.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gridViewCheq.GridControl = this.gridCntCheq;
            this.gridViewCheq.Name = "gridViewCheq";
            this.gridViewCheq.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.gridViewCheq.OptionsView.ShowAutoFilterRow = true;
            this.gridViewCheq.OptionsView.ShowGroupPanel = false;
            this.gridViewCheq.CellValueChanged += new CellValueChangedEventHandler(this.gridViewCheq_CellValueChanged);
            this.gridViewCheq.RowUpdated += new DevExpress.XtraGrid.Views.Base.RowObjectEventHandler(this.gridViewCheq_RowUpdated);
            this.gridViewCheq.KeyDown += new KeyEventHandler(this.gridViewCheq_KeyDown);
            this.gridViewCheq.DoubleClick += new EventHandler(this.gridViewCheq_DoubleClick);
            // 
            // txtToDate
            // 
            this.txtToDate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.txtToDate.BackColor = System.Drawing.Color.White;
            this.txtToDate.CurrentDateTime = new System.DateTime(2015, 10, 15, 10, 31, 42, 375);
            this.txtToDate.GregorianDate = new System.DateTime(1, 1, 1, 0, 0, 0, 0);
            this.txtToDate.IntDate = 13940723;
            this.txtToDate.Location = new System.Drawing.Point(84, 7);
            this.txtToDate.Name = "txtToDate";
            this.txtToDate.PersianDay = 23;
            this.txtToDate.PersianMonth = 7;
            this.txtToDate.Persianyear = 1394;
            this.txtToDate.PickerStyle = true;
            this.txtToDate.ShowDayText = true;
            this.txtToDate.Size = new System.Drawing.Size(125, 20);
            this.txtToDate.TabIndex = 8;
            this.txtToDate.TextDate = "1394/07/23";
            this.txtToDate.UpDownVisible = true;
            // 
            // txtFromDate
            // 
            this.txtFromDate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.txtFromDate.BackColor = System.Drawing.Color.White;
            this.txtFromDate.CurrentDateTime = new System.DateTime(2015, 10, 15, 10, 31, 42, 382);
            this.txtFromDate.GregorianDate = new System.DateTime(1, 1, 1, 0, 0, 0, 0);
            this.txtFromDate.IntDate = 13940723;
            this.txtFromDate.Location = new System.Drawing.Point(229, 7);
            this.txtFromDate.Name = "txtFromDate";
            this.txtFromDate.PersianDay = 23;
            this.txtFromDate.PersianMonth = 7;
            this.txtFromDate.Persianyear = 1394;
            this.txtFromDate.PickerStyle = true;
            this.txtFromDate.ShowDayText = true;
            this.txtFromDate.Size = new System.Drawing.Size(125, 20);
            this.txtFromDate.TabIndex = 7;
            this.txtFromDate.TextDate = "1394/07/23";
            this.txtFromDate.UpDownVisible = true;
            // 
            // frmCreateClearDisk
            // 
            this.ClientSize = new System.Drawing.Size(781, 511);
            this.Controls.Add(this.gridCntCheq);
            this.Controls.Add(this.dockPanelRegister);
            this.Controls.Add(this.dockPanelFilter);
            this.Controls.Add(this.dockPanelDutyBank);
            this.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.MaximizeBox = false;
            this.Name = "frmCreateClearDisk";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "ساخت دیسک کلر";
            this.Load += new System.EventHandler(this.frmCreateClearDisk_Load);
            ((System.ComponentModel.ISupportInitialize)(this.dockManager1)).EndInit();
            this.dockPanelDutyBank.ResumeLayout(false);
            this.dockPanel1_Container.ResumeLayout(false);
            this.dockPanel1_Container.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtDetailDesc.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cmbDutyBank.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtReciverAccountNo.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtReciverBranchCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDetailCode.Properties)).EndInit();
            this.dockPanelFilter.ResumeLayout(false);
            this.dockPanel2_Container.ResumeLayout(false);
            this.dockPanel2_Container.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkBank.Properties)).EndInit();
            this.dockPanelRegister.ResumeLayout(false);
            this.dockPanel3_Container.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridCntCheq)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridViewCheq)).EndInit();
            this.ResumeLayout(false);

        }

        /// <summary>
        /// Doubles single quotes in the code before substituting it into QueryLoadDetail, then
        /// fills the three fields from the first row. A DBNull column gives an empty string. When
        /// no row comes back, all three fields are cleared, so loadInfo then stops at its
        /// empty-field checks.
        /// </summary>
        private void loadDetail(string detailCode)
        {
            string strReciverInfo = Services.QueryLoadDetail.Replace("@DetailCode", detailCode.Replace("'", "''"));
            DataTable reciverInfo = query.select(strReciverInfo);
            if (reciverInfo.Rows.Count > 0)
            {
                if (reciverInfo.Rows[0]["DetailDesc"] != null)
                {
                    txtDetailDesc.Text = reciverInfo.Rows[0]["DetailDesc"].ToString();
                }

                if (reciverInfo.Rows[0]["ReciverAccountNo"] != null)
                {
                    txtReciverAccountNo.Text = reciverInfo.Rows[0]["ReciverAccountNo"].ToString();
                }

                if (reciverInfo.Rows[0]["ReciverBranchCode"] != null)
                {
                    txtReciverBranchCode.Text = reciverInfo.Rows[0]["ReciverBranchCode"].ToString();
                }
            }
            else
            {
                txtDetailDesc.Text = string.Empty;
                txtReciverAccountNo.Text = string.Empty;
                txtReciverBranchCode.Text = string.Empty;
            }
        }

        /// <summary>
        /// Validates in order: provider selected, receiver branch code present, receiver account
        /// present, showing one message and stopping at the first failure. The last else-if repeats
        /// the first condition, so it always holds when reached. The filter is added to the
        /// template: bank names are split on commas by a SQL function, for example "A,B" becomes IN
        /// over fnSplitStringToStringDataTable('A,B',','). The dates are compared with
        /// strStatusDate as strings, including both ends, with single quotes doubled.
        /// </summary>
        public void loadInfo()
        {
            string criteria = string.Empty;
            string strProviderBankCode = string.Empty;
            string strCheqInfo = string.Empty;

            if (cmbDutyBank.SelectedItem == null || string.IsNullOrEmpty(cmbDutyBank.SelectedItem.ToString()))
            {
                MessageBox.Show("ابتدا باید بانک عهده انتخاب شود", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
            else if (txtReciverBranchCode.Text == null || string.IsNullOrEmpty(txtReciverBranchCode.Text))
            {
                MessageBox.Show("مقدار کد شعبه عهده نباید خالی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
            else if (txtReciverAccountNo.Text == null || string.IsNullOrEmpty(txtReciverAccountNo.Text))
            {
                MessageBox.Show("مقدار شماره حساب عهده نباید خالی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
            else if (cmbDutyBank.SelectedItem != null && !string.IsNullOrEmpty(cmbDutyBank.SelectedItem.ToString()))
            {
                strProviderBankCode = ((ComboBoxItem)cmbDutyBank.SelectedItem).Key;

                strCheqInfo = Services.QueryLoadCheq.Replace("@ProviderBankCode", strProviderBankCode).Replace("@UserCode", userCode);

                if (chkBank.Text != null && !string.IsNullOrEmpty(chkBank.Text))
                {
                    criteria = (criteria + " AND RP.BankName IN( SELECT * FROM dbo.fnSplitStringToStringDataTable('@BanksName',',') )").Replace("@BanksName", chkBank.Text.Replace("'", "''"));
                }

                if (txtFromDate.TextDate != null && !string.IsNullOrEmpty(txtFromDate.TextDate))
                {
                    criteria += " AND (strStatusDate >='" + txtFromDate.TextDate.Replace("'", "''") + "')";
                }

                if (txtToDate.TextDate != null && !string.IsNullOrEmpty(txtToDate.TextDate))
                {
                    criteria += " AND (strStatusDate <='" + txtToDate.TextDate.Replace("'", "''") + "')";
                }

                loadCheqInfo = getCheqInfoDataTable(strCheqInfo + criteria);

                fillGridCheq(loadCheqInfo);
            }
        }

        /// <summary>
        /// Columns that Generals gives no caption for are hidden rather than removed, so they
        /// remain readable by field name.
        /// </summary>
        private void setGridCaption(DevExpress.XtraGrid.Views.Grid.GridView gridView)
        {
            for (int i = 0; i < gridView.Columns.Count; i++)
            {
                string strGridCaptions = Generals.getColumnCaption(gridView.Columns[i].FieldName);

                if (string.IsNullOrEmpty(strGridCaptions))
                {
                    gridView.Columns[i].Visible = false;
                    continue;
                }

                gridView.Columns[i].Caption = strGridCaptions;
            }

        }

        /// <summary>
        /// Only the provider key "18" maps to Tejarat; any other key, or no selection, sets 0. With
        /// 0, the bank-specific checks pass and createClearFile writes nothing.
        /// </summary>
        private void setReciverBank()
        {
            string providerBankCode = string.Empty;
            if (cmbDutyBank.SelectedItem != null)
            {
                providerBankCode = ((ComboBoxItem)cmbDutyBank.SelectedItem).Key;
            }

            switch (providerBankCode)
            {
                case "18":
                    reciverBank = enmReciverBank.Tejarat;
                    break;
                default:
                    reciverBank = 0;
                    break;
            }
        }

        /// <summary>
        /// Ticks the given row handles by writing "True" into SelectedRow.
        /// </summary>
        private void setSelectedRow(List<int> listSelectedRow)
        {
            foreach (var selectedRow in listSelectedRow)
            {
                gridViewCheq.SetRowCellValue(selectedRow, "SelectedRow", "True");
            }
        }

        /// <summary>
        /// Enter loads the detail at once; the Leave handler below loads it again when focus moves
        /// away.
        /// </summary>
        private void txtDetailCode_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                if (txtDetailCode.Text != null && !string.IsNullOrEmpty(txtDetailCode.Text))
                {
                    loadDetail(txtDetailCode.Text);
                }
            }
        }

        /// <summary>
        /// Leaving the box with a non-empty code also loads the detail, so the receiver fields stay
        /// in step with the typed code.
        /// </summary>
        private void txtDetailCode_Leave(object sender, EventArgs e)
        {
            if (txtDetailCode.Text != null && !string.IsNullOrEmpty(txtDetailCode.Text))
            {
                loadDetail(txtDetailCode.Text);
            }
        }
        #endregion

        /// <summary>
        /// Failure reasons written by the validation methods; each value selects one message in
        /// btnSave_Click.
        /// </summary>
        private enum enmError
        {
            EmptyReciverCode = 1,
            UnSelectedRow = 2,
            EmptyValueSelectedRow = 3,
            ValueLentgh = 4,
            ReciverBranchCode = 5,
            ReciverAccountNo = 6
        }

        /// <summary>
        /// Receiver bank formats the writer knows; Tejarat is the only member, so the field's
        /// default 0 means none.
        /// </summary>
        private enum enmReciverBank
        {
            Tejarat = 1
        }
    }
}
