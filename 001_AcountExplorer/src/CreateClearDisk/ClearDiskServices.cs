// The clearing-disk form's own helpers: its queries, grid captions, localizer and double-click delegate.
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.SqlClient;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid.Views.Grid;

namespace Tozi_Kala_Pakhsh_
{
    public delegate void GridDoubleClicked(DelegateParameters parameters);

    public class DelegateParameters
    {
        public Collection<string> FieldsName { get; set; }
        public Collection<string> FieldsValues { get; set; }
    }

    public static class StringExtensions
    {
        public static bool IsNullOrWhiteSpace(this string value) => string.IsNullOrWhiteSpace(value);
    }

    public class Query
    {
        readonly SqlConnection conn;
        public Query(SqlConnection conn) { this.conn = conn; }

        public DataTable select(string sql)
        {
            DataTable dt = new DataTable();
            using (SqlCommand cmd = new SqlCommand(sql, conn) { CommandTimeout = 3600 })
                new SqlDataAdapter(cmd).Fill(dt);
            return dt;
        }
    }

    // Duty banks (RecBank), the cheque bank names each clears through (R_ClearBank), the depositor's bank account (R_BankAccount) and the received cheques in hand.
    public class Services
    {
        public const string QueryDutyBank = "SELECT BankCode, BankName FROM dbo.RecBank ORDER BY BankCode";
        public const string QueryBanks = "SELECT Code, BankName, ReckBank_FK FROM dbo.R_ClearBank WHERE ReckBank_FK = @ProviderBankCode";
        public const string QueryLoadDetail = "SELECT D.DetailAccDesc AS DetailDesc, B.AccountNo AS ReciverAccountNo, B.BranchCode AS ReciverBranchCode FROM dbo.A_DetailAccIdent D LEFT OUTER JOIN dbo.R_BankAccount B ON D.DetailAccCode = B.DetailAccCode WHERE CAST(D.DetailAccCode AS varchar(20)) = '@DetailCode'";
        // Received cheques (a cheque device of receipts) still in their first status; the cheque's branch code (EconomicCode) is typed in the grid, the account owner is the payer.
        public const string QueryLoadCheq = "SELECT CAST(N'' AS nvarchar(8)) AS EconomicCode, RP.Account, RP.CheqNo, CB.Code AS BankCode, RP.BankName, RP.Price AS price, RP.StrCheqDate, RP.RPPerson AS Manager, dbo.NtoD(RP.StatusDate) AS strStatusDate, RP.ReceiveNo, RP.FinancYear FROM dbo.RecPay RP INNER JOIN dbo.R_Device D ON D.DevID = RP.DevID INNER JOIN dbo.R_ClearBank CB ON RP.BankName = CB.BankName WHERE RP.RPCode = 1 AND D.DevType = 1 AND RP.lastStatus = 1 AND CB.ReckBank_FK = @ProviderBankCode";
    }

    public static class Generals
    {
        public const string BankNameFieldName = "BankName";
        public const string CodeFieldName = "Code";
        public const string BankCodeFieldName = "BankCode";

        static readonly Dictionary<string, string> captions = new Dictionary<string, string>
        {
            { "SelectedRow", "انتخاب" }, { "EconomicCode", "کد شعبه چک" }, { "Account", "شماره حساب چک" }, { "CheqNo", "شماره چک" },
            { "BankCode", "کد بانک" }, { "BankName", "نام بانک" }, { "price", "مبلغ" }, { "StrCheqDate", "تاریخ سررسید" },
            { "Manager", "صاحب حساب" }, { "strStatusDate", "تاریخ وضعیت" }, { "ReceiveNo", "شماره دریافت" }, { "FinancYear", "سال مالی" }
        };

        // The caption of a column; empty for a column the grid hides.
        public static string getColumnCaption(string fieldName) => captions.TryGetValue(fieldName, out string c) ? c : string.Empty;

        // Only the columns with the given captions stay editable.
        public static void gridColumnsEditable(GridView view, string[] editableCaptions)
        {
            foreach (DevExpress.XtraGrid.Columns.GridColumn col in view.Columns)
                col.OptionsColumn.AllowEdit = System.Array.IndexOf(editableCaptions, col.Caption) >= 0;
        }
    }

    public class CustomLocalizer : Localizer
    {
        public override string GetLocalizedString(StringId id)
        {
            switch (id)
            {
                case StringId.OK: case StringId.XtraMessageBoxOkButtonText: return "تایید";
                case StringId.Cancel: case StringId.XtraMessageBoxCancelButtonText: return "انصراف";
                case StringId.XtraMessageBoxYesButtonText: return "بله";
                case StringId.XtraMessageBoxNoButtonText: return "خیر";
                case StringId.CheckedComboBoxAllSelectedText: return "همه";
                default: return base.GetLocalizedString(id);
            }
        }
    }
}
