/*
 * Shows the active promotions whose condition basket holds the good in GoodCode, together with the
 * basket goods and prizes of a chosen condition. On load, LoadCondition clears the basket and
 * prize grids and fills the condition grid. Moving the current cell in that grid onto a record row
 * then loads that condition's basket and prizes. GoodCode has to be set before the form loads,
 * because it is read only at that point.
 */
using System;
using System.Data;
using System.Windows.Forms;

using ZenriRia;

using Proc;
using DB;
using Janus.Windows.GridEX;
using Telerik.WinControls;
using Telerik.WinControls.UI;

namespace ZenriRia.DistributionSystem.Sales
{
    public partial class FrmShowPromotion : Form
    {
        public FrmShowPromotion()
        {
            InitializeComponent();
            // LoadCondition is wired to Load rather than run in the constructor, so a GoodCode set
            // after construction is already in place.
            this.Load += new EventHandler(FrmShowPromotion_Load);
        }

        void FrmShowPromotion_Load(object sender, EventArgs e)
        {
            LoadCondition();
        }

        /// <summary>
        /// A null value is sent to the query as an empty string.
        /// </summary>
        public string GoodCode { get; set; }
 

        private void LoadCondition()
        {
            // The detail grids are cleared first so they don't keep showing rows from a condition
            // that is no longer listed.
            gridBasket.DataSource = null;
            gridPrize.DataSource = null;

            // Lists only conditions whose promotion status is 1, whose constatus is 0 or null, and
            // whose date range covers today's date from dbo.SDate. Single quotes in GoodCode are
            // doubled so the value stays inside the SQL literal.
            gridCondition.DataSource = Utility.DataAdapter(
                @"
DECLARE @CurDate VARCHAR(10)=(SELECT    dbo.SDate(GETDATE()));
SELECT  distinct ph.PromotionID, c.ConditionID, LevelID, ConditionType,
(case ConditionType when 1 then N'تعدادی' when 2 then N'ریالی' else '' end)ConditionTypeDesc,c.Amount, CalculateID,
(case CalculateID when 1 then N'خطی' when 2 then N'حجمی' else '' end)CalculateDesc,RatioID,
(case RatioID when 1 then N'هر' when 2 then N'ثابت به بالا' else '' end)RatioIDDesc
FROM        S_PromotionHeader ph inner join S_PromotionConditions c on ph.PromotionID=c.PromotionID
 inner join S_PromotionConditionBasket b on b.ConditionID=c.ConditionID
where (b.goodcode=  '" + (GoodCode ?? "").Replace("'", "''") + @"' ) and ph.PromotionStatus=1  and isnull(c.constatus,0)=0
  and ((@CurDate between StartDate and EndDate) or (@CurDate between StartDate and EndDate))");
        }

        /// <summary>
        /// Only basket goods whose CatCode is 11 are returned.
        /// </summary>
        private void LoadBasket(String ConditionID)
        {
            gridBasket.DataSource = Utility.DataAdapter(
                @"SELECT     N'حذف' Deleted,    b.ConditionID, b.RegID, b.GoodCode, b.Amount, p.GoodName, p.CatCode
FROM            S_PromotionConditionBasket AS b INNER JOIN
                         Good AS p ON b.GoodCode = p.GoodCode
WHERE        (p.CatCode = 11) AND (b.ConditionID = " + ConditionID + ")");
        }

        /// <summary>
        /// Prizes are filtered by the condition and by the LevelID of the current condition row.
        /// PrizeQty comes back as text: marked fixed for type 0 or null, marked percent for type 1,
        /// or '0' when the quantity is zero.
        /// </summary>
        private void LoadPrize(String ConditionID)
        {
            gridPrize.DataSource = Utility.DataAdapter(
                @"SELECT   N'حذف' Deleted,     h.ConditionID, h.PrizeID, h.PrizeType,
            d.GoodCode, d.PrizeAmount, d.PrizeAmountSupplier,
 
   (CASE WHEN isnull(d.PrizeQtyType, 0)=0 and d.PrizeQty<>0
     THEN cast (d.PrizeQty as varchar(20))+N' (ثابت) ' 
WHEN isnull(d.PrizeQtyType, 0)=1 and d.PrizeQty<>0 THEN 
	 cast (d.PrizeQty as varchar(20))+N' (درصد) ' else '0' end)PrizeQty
, d.PrizeQtySupplier, d.PrizePercent, 
            d.PrizePercentSupplier, d.PrizePaymentDay, d.PrizePaymentDaySupplier, d.PrizeDetailID,p.GoodName
 ,(CASE h.PrizeType WHEN 1 THEN N'خطی' WHEN 2 THEN N'انتخابی (یا)' WHEN 3 THEN N'انتخابی (سبد کالا)' WHEN 4 THEN N'انتخابی (پلکانی)' ELSE '' end)PrizeTypeDesc
FROM            S_PromotionPrizeHeader AS h INNER JOIN
                         S_PromotionPrizeDetails AS d ON h.PrizeID = d.PrizeID  left outer JOIN
                         Good AS p ON d.GoodCode = p.GoodCode
WHERE        (h.ConditionID = "+ConditionID+") and  (h.LevelID = "+gridCondition.GetValue("LevelID").ToString()+")");
        }

        private void gridCondition_CurrentCellChanged(object sender, EventArgs e)
        {
            // Non-record rows, such as group rows, are skipped because they carry no ConditionID.
            if (gridCondition.RowCount > 0)
            {
                if (gridCondition.CurrentRow != null)
                {

                    if (gridCondition.CurrentRow.RowType == RowType.Record)
                    {
                        LoadBasket(gridCondition.GetValue("ConditionID").ToString());
                        LoadPrize(gridCondition.GetValue("ConditionID").ToString());   
                    }
                }
            }
        }

        /// <summary>
        /// The form has no control box, so this button is how it gets closed.
        /// </summary>
        private void radButton7_Click(object sender, EventArgs e)
        {
            Close();
        }
 
 
    }
}
