/*
 * A three-page report form reads receipt and payment records through Utility.DataAdapter into
 * Janus grids. Load fills three device lists, adds a tick column to each, and fills the cheque
 * status drop-down; those lists must be loaded before any search button is used. On the cheque
 * page, btnOk_Click builds a query from four inputs: the date-field radio, the status-mode radio,
 * the ticked statuses and the ticked devices. Moving through the cheque results then loads that
 * cheque's status rows into gridChequeDetail. The bank and cash handlers filter ticked devices by
 * receive date, and ticking a cheque device reloads the status choices.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Janus.Windows.GridEX;

namespace ZenriRia.DistributionSystem.Reports.Payment
{
    public partial class FrmRptPaymentAll : Form
    {
        public FrmRptPaymentAll()
        {
            InitializeComponent();
            // The handler runs when the form is first shown, which is after InitializeComponent
            // has created every grid and list it binds.
            Load += new EventHandler(FrmRptPaymentAll_Load);
        }
        private void FrmRptPaymentAll_Load(object sender, EventArgs e)
        {
            // The CASE turns RPCode 1 and 2 into display labels, and any other code into an empty
            // string, so the RPCode column is text rather than a number.
            var chequeDt = Utility.DataAdapter("select DevId,(case RPCode when 1 then N'دریافت'  when 2 then N'پرداخت' else '' end)RPCode,DevName from R_Device where DevType=1");
            var bankDt = Utility.DataAdapter("select DevId,(case RPCode when 1 then N'دریافت'  when 2 then N'پرداخت' else '' end)RPCode,DevName from R_Device where DevType=2");
            var cashDt = Utility.DataAdapter("select DevId,(case RPCode when 1 then N'دریافت'  when 2 then N'پرداخت' else '' end)RPCode,DevName from R_Device where DevType=0");
            // This starting status list is for devid 2, the same query that
            // gridChequeDev_RowCheckStateChanged falls back to when no device row is ticked.
            cmbChequeStatus.DataSource = Utility.DataAdapter("select StatusCode,StatusName from R_StatusType where devid=2");
            cmbChequeStatus.ValueMember = "StatusCode";
            cmbChequeStatus.DisplayMember = "StatusName";

            // Column 0 of the device grids is their tick column (the grids' layout is not shipped).
            foreach (var dt in new[] { chequeDt, cashDt, bankDt }) dt.Columns.Add("Select", typeof(bool)).SetOrdinal(0);
            // The tables are bound only after the Select column has been inserted at ordinal 0,
            // because the search handlers read each device row's tick from Cells[0].
            gridChequeDev.DataSource = chequeDt;
            gridCashDev.DataSource = cashDt;
            gridBankDev.DataSource = bankDt;
        }
        private static string SqlString(object value)
        {
            // Doubles each single quote so the value can sit inside a quoted SQL literal, for
            // example a'b becomes a''b; Convert.ToString turns null into an empty string.
            return Convert.ToString(value).Replace("'", "''");
        }
        private void btnOk_Click(object sender, EventArgs e)
        {
            var itemsStat = cmbChequeStatus.CheckedItems;
            // The list is seeded with -10 so it is never empty, and the later comparison against
            // "-10" is how the code detects that no status was checked.
            string statCodes = "-10";
            foreach (var radCheckedListDataItem in itemsStat)
            {
                // Each checked value is quoted and appended, so checking codes 3 and 5 gives
                // -10,'3','5'.
                statCodes += ",'" + SqlString(radCheckedListDataItem.Value) + "'";
            }

            string wherPersiandate = "";
            // Only one date radio can be checked, and it picks the column the startdateCheque to
            // enddateCheque range applies to. The dates are compared as text such as 1394/03/06,
            // which sorts correctly because the year, month and day are zero-padded to a fixed
            // width, and BETWEEN includes both ends.
            if (rdbChequeDate.Checked)
            {
                wherPersiandate += " and StrCheqDate between '" + SqlString(startdateCheque.TextDate) + "' and '" +
                               SqlString(enddateCheque.TextDate) + "'";
            
            }
            else if (rdbReciveDate.Checked)
            {
                wherPersiandate += " and StrReceiveDate between '" + SqlString(startdateCheque.TextDate) + "' and '" +
                               SqlString(enddateCheque.TextDate) + "'";
            }
            else if (rdbLastDate.Checked)
            {
                wherPersiandate += " and RPS.StrStatusDate between '" + SqlString(startdateCheque.TextDate) + "' and '" +
                               SqlString(enddateCheque.TextDate) + "'";
            }

            string whereCodes = "";
            // The status filter is added only when at least one status is checked; with nothing
            // checked, statuses are not restricted.
            if (statCodes != "-10")
            {

                // In last-date mode the codes are matched against the receipt's lastStatus.
                // Otherwise they are matched against each joined R_RPStatus row's StatusCode.
                if (rdbLastDate.Checked)
                {
                    whereCodes += " and r.lastStatus in (" + statCodes + ")";
                }
                else
                    whereCodes += " and RPS.StatusCode in (" + statCodes + ")";
            }

            // The seed 0 keeps the IN list valid when no device is ticked; each ticked DevID is
            // appended as a quoted value.
            var whereDevIds = "0";
            if ((gridChequeDev.RowCount > 0))
            {
                if (gridChequeDev.CurrentRow != null)
                {
                    // Rows are gathered only when the grid's current row is a data record;
                    // otherwise the list stays "0".
                    if (gridChequeDev.CurrentRow.RowType == RowType.Record)
                    {
                        for (int i = 0; i < gridChequeDev.RowCount; i++)
                        {
                            if (gridChequeDev.GetRow(i).RowType == RowType.Record)
                            {
                                if (gridChequeDev.GetRow(i).Cells[0].Value != null)
                                {
                                    // The Select cell's text is parsed as a boolean, so only rows
                                    // whose tick is True add their DevID.
                                    if (bool.Parse(gridChequeDev.GetRow(i).Cells[0].Value.ToString()))
                                    {
                                        whereDevIds += ",'" + SqlString(gridChequeDev.GetRow(i).Cells["DevID"].Value) + "'";
                                    }
                                }
                            }
                        }
                    }
                }
            }
            // The three status-mode radios choose the query. If none of them is checked,
            // gridCheque keeps whatever it was last bound to.
            if (rdbLastStatus.Checked)
            {
                // ROW_NUMBER numbers each idRP's rows by idRPS, highest first, and isnull turns a
                // missing status row into 0. Filtering on id=1 therefore keeps one row per
                // receipt, its newest status: with status rows 5 and 9, row 9 gets id 1. This
                // query does not use the date filter.
                gridCheque.DataSource = Utility.DataAdapter(@"select * from (
SELECT   ROW_NUMBER() over ( partition by R.idrp order by isnull(rps.idRPS,0) desc) id, R.CheqNo, R.StrReceiveDate, 
R.StrCheqDate,RPS.StrStatusDate,  R.Account, R.ReceiveNo, D2.DetailAccDesc AS BankNameMain,r.BankName, D1.DetailAccDesc AS CustName,
 RST.StatusName, RSTL.StatusName AS LastStatusName, R.Price, RI.rowPrice, R.RPPerson,RPS.TempDocNo
FROM            RecPay AS R INNER JOIN
                         RecPayItem AS RI ON RI.idRP = R.idRP INNER JOIN
                         A_DetailAccIdent AS D1 ON RI.DetailCode1 = D1.DetailAccCode INNER JOIN
                         A_DetailAccIdent AS D2 ON R.DetailCode2 = D2.DetailAccCode INNER JOIN
                         Fact AS F ON RI.BaseTypeNo = F.TypeNo AND RI.BaseYear = F.FinancYear AND RI.BaseNo = F.FactNo 
LEFT OUTER JOIN
                         R_RPStatus AS RPS ON RPS.idRP = R.idRP LEFT OUTER JOIN
                         R_Device AS RD ON RD.DevId = R.DevID LEFT OUTER JOIN
                         R_StatusType AS RST ON RST.DevId = RPS.DevID AND RST.StatusCode = RPS.StatusCode LEFT OUTER JOIN
                         R_StatusType AS RSTL ON RSTL.DevId = R.DevID AND RSTL.StatusCode = R.lastStatus
		 WHERE rd.DevType = 1  and rd.Devid in (" + whereDevIds + ") " + whereCodes + ") aa where id=1 ");
            }
            else if (rdbBetweenStatus.Checked)
            {
                // Every status row whose StrStatusDate falls inside the range is returned, so a
                // cheque with two status changes in the range shows two rows. The chosen
                // date-field filter and the status filter are also applied.
                gridCheque.DataSource = Utility.DataAdapter(@"
SELECT Distinct   ROW_NUMBER() over ( partition by R.idrp order by isnull(rps.idRPS,0) desc) id, R.CheqNo, R.StrReceiveDate, 
R.StrCheqDate,RPS.StrStatusDate,  R.Account, R.ReceiveNo, D2.DetailAccDesc AS BankNameMain,r.BankName, D1.DetailAccDesc AS CustName,
 RST.StatusName, RSTL.StatusName AS LastStatusName, R.Price, R.RPPerson,r.TempDocNo
FROM            RecPay AS R INNER JOIN
                         RecPayItem AS RI ON RI.idRP = R.idRP INNER JOIN
                         A_DetailAccIdent AS D1 ON RI.DetailCode1 = D1.DetailAccCode INNER JOIN
                         A_DetailAccIdent AS D2 ON R.DetailCode2 = D2.DetailAccCode INNER JOIN
                         Fact AS F ON RI.BaseTypeNo = F.TypeNo AND RI.BaseYear = F.FinancYear AND RI.BaseNo = F.FactNo LEFT OUTER JOIN
                         R_RPStatus AS RPS ON RPS.idRP = R.idRP LEFT OUTER JOIN
                         R_Device AS RD ON RD.DevId = R.DevID LEFT OUTER JOIN
                         R_StatusType AS RST ON RST.DevId = RPS.DevID AND RST.StatusCode = RPS.StatusCode LEFT OUTER JOIN
                         R_StatusType AS RSTL ON RSTL.DevId = R.DevID AND RSTL.StatusCode = R.lastStatus
		 WHERE rd.DevType = 1  and RPS.StrStatusDate between '" + SqlString(startdateCheque.TextDate) + "' and '" + SqlString(enddateCheque.TextDate) + @"' and rd.Devid in (" + whereDevIds + ") " + whereCodes + wherPersiandate + @"	 ");
            }
            else if (rdbUnitilStatus.Checked)
            {
                // In last-date mode the status codes are tested outside the subquery, after id=1
                // has reduced each receipt to its newest status dated on or before the end date.
                if (rdbLastDate.Checked)
                {
                    gridCheque.DataSource = Utility.DataAdapter(@"select * from (
SELECT   ROW_NUMBER() over ( partition by R.idrp order by isnull(rps.idRPS,0) desc) id, R.CheqNo, R.StrReceiveDate, 
R.StrCheqDate,RPS.StrStatusDate,  r.lastStatus, R.Account, R.ReceiveNo, D2.DetailAccDesc AS BankNameMain,r.BankName, D1.DetailAccDesc AS CustName,
 RST.StatusName, RSTL.StatusName AS LastStatusName, R.Price, RI.rowPrice, R.RPPerson,r.TempDocNo
FROM            RecPay AS R INNER JOIN
                         RecPayItem AS RI ON RI.idRP = R.idRP INNER JOIN
                         A_DetailAccIdent AS D1 ON RI.DetailCode1 = D1.DetailAccCode INNER JOIN
                         A_DetailAccIdent AS D2 ON R.DetailCode2 = D2.DetailAccCode INNER JOIN
                         Fact AS F ON RI.BaseTypeNo = F.TypeNo AND RI.BaseYear = F.FinancYear AND RI.BaseNo = F.FactNo LEFT OUTER JOIN
                         R_RPStatus AS RPS ON RPS.idRP = R.idRP LEFT OUTER JOIN
                         R_Device AS RD ON RD.DevId = R.DevID LEFT OUTER JOIN
                         R_StatusType AS RST ON RST.DevId = RPS.DevID AND RST.StatusCode = RPS.StatusCode LEFT OUTER JOIN
                         R_StatusType AS RSTL ON RSTL.DevId = R.DevID AND RSTL.StatusCode = R.lastStatus
		 WHERE rd.DevType = 1  and RPS.StrStatusDate   <= '" + SqlString(enddateCheque.TextDate) + @"' and  rd.Devid in (" + whereDevIds + ") " + wherPersiandate + @"
                    ) r where r.id=1 " + whereCodes + " ");
                }
                else
                {
                    // Without last-date mode, every status row dated on or before the end date is
                    // kept, with no reduction to one row per receipt.
                    gridCheque.DataSource = Utility.DataAdapter(@"
SELECT   ROW_NUMBER() over ( partition by R.idrp order by isnull(rps.idRPS,0) desc) id, R.CheqNo, R.StrReceiveDate, 
R.StrCheqDate,RPS.StrStatusDate,  R.Account, R.ReceiveNo, D2.DetailAccDesc AS BankNameMain,r.BankName, D1.DetailAccDesc AS CustName,
 RST.StatusName, RSTL.StatusName AS LastStatusName, R.Price, RI.rowPrice, R.RPPerson,r.TempDocNo
FROM            RecPay AS R INNER JOIN
                         RecPayItem AS RI ON RI.idRP = R.idRP INNER JOIN
                         A_DetailAccIdent AS D1 ON RI.DetailCode1 = D1.DetailAccCode INNER JOIN
                         A_DetailAccIdent AS D2 ON R.DetailCode2 = D2.DetailAccCode INNER JOIN
                         Fact AS F ON RI.BaseTypeNo = F.TypeNo AND RI.BaseYear = F.FinancYear AND RI.BaseNo = F.FactNo LEFT OUTER JOIN
                         R_RPStatus AS RPS ON RPS.idRP = R.idRP LEFT OUTER JOIN
                         R_Device AS RD ON RD.DevId = R.DevID LEFT OUTER JOIN
                         R_StatusType AS RST ON RST.DevId = RPS.DevID AND RST.StatusCode = RPS.StatusCode LEFT OUTER JOIN
                         R_StatusType AS RSTL ON RSTL.DevId = R.DevID AND RSTL.StatusCode = R.lastStatus
		 WHERE rd.DevType = 1  and RPS.StrStatusDate   <= '" + SqlString(enddateCheque.TextDate) + @"' and  rd.Devid in (" + whereDevIds + ") " + whereCodes + wherPersiandate + @"	 ");
                }
            }


        }
        private void gridCheque_CurrentCellChanged(object sender, EventArgs e)
        {
            // The handler can fire before any search has bound the grid, so it returns early in
            // that case.
            if (gridCheque.DataSource == null)
                return;
            // Group and total rows have no CheqNo or Account values, so only record rows trigger a
            // lookup.
            if (gridCheque.CurrentRow == null || gridCheque.CurrentRow.RowType != RowType.Record) return;
            // The detail rows are found by cheque number plus account alone, with no date, device
            // or status filter, so they cover every status row recorded for that cheque. The
            // Account value is quoted the same way SqlString does it.
            gridChequeDetail.DataSource = Utility.DataAdapter(@"
SELECT  distinct  R.CheqNo, R.StrReceiveDate, R.StrCheqDate,RPS.StrStatusDate,  R.Account, R.ReceiveNo,
D2.DetailAccDesc AS BankNameMain,r.BankName, D1.DetailAccDesc AS CustName,
 RST.StatusName, RSTL.StatusName AS LastStatusName, R.Price, R.RPPerson,r.TempDocNo
FROM            RecPay AS R INNER JOIN
                         RecPayItem AS RI ON RI.idRP = R.idRP INNER JOIN
                         A_DetailAccIdent AS D1 ON RI.DetailCode1 = D1.DetailAccCode INNER JOIN
                         A_DetailAccIdent AS D2 ON R.DetailCode2 = D2.DetailAccCode LEFT OUTER JOIN
                         R_RPStatus AS RPS ON RPS.idRP = R.idRP LEFT OUTER JOIN
                         R_Device AS RD ON RD.DevId = R.DevID LEFT OUTER JOIN
                         R_StatusType AS RST ON RST.DevId = RPS.DevID AND RST.StatusCode = RPS.StatusCode LEFT OUTER JOIN
                         R_StatusType AS RSTL ON RSTL.DevId = R.DevID AND RSTL.StatusCode = R.lastStatus
		 WHERE rd.DevType = 1 AND  R.CheqNo='" + SqlString(gridCheque.GetValue("CheqNo")) + "' And Account ='" + Convert.ToString(gridCheque.GetValue("Account")).Replace("'", "''") + @"'   ");
        }

        /// <summary>
        /// The ticked rows of gridBankDev are gathered the same way as for cheques, then gridBank
        /// is filled with DevType 2 records.
        /// </summary>
        private void radButton4_Click(object sender, EventArgs e)
        {
            var whereDevIds = "0";
            if ((gridBankDev.RowCount > 0))
            {
                if (gridBankDev.CurrentRow != null)
                {
                    if (gridBankDev.CurrentRow.RowType == RowType.Record)
                    {
                        for (int i = 0; i < gridBankDev.RowCount; i++)
                        {
                            if (gridBankDev.GetRow(i).RowType == RowType.Record)
                            {
                                if (gridBankDev.GetRow(i).Cells[0].Value != null)
                                {
                                    if (bool.Parse(gridBankDev.GetRow(i).Cells[0].Value.ToString()))
                                    {
                                        whereDevIds += ",'" + SqlString(gridBankDev.GetRow(i).Cells["DevID"].Value) + "'";
                                    }
                                }
                            }
                        }
                    }
                }
            }
            // The only filters are DevType 2, the ticked devices and the receive date between the
            // bank page's two dates; DISTINCT merges the duplicates that the R_RPStatus join would
            // otherwise produce for each status row.
            gridBank.DataSource = Utility.DataAdapter(@"SELECT  distinct  RI.rowDesc,rd.DevName, R.StrReceiveDate, 
R.ReceiveNo,R.DetailCode2, D2.DetailAccDesc AS BankName, D1.DetailAccDesc AS CustName, R.Price,  R.RPPerson
FROM            RecPay AS R INNER JOIN
                         RecPayItem AS RI ON RI.idRP = R.idRP INNER JOIN
                         A_DetailAccIdent AS D1 ON RI.DetailCode1 = D1.DetailAccCode INNER JOIN
                         A_DetailAccIdent AS D2 ON R.DetailCode2 = D2.DetailAccCode  LEFT OUTER JOIN
                         R_RPStatus AS RPS ON RPS.idRP = R.idRP LEFT OUTER JOIN
                         R_Device AS RD ON RD.DevId = R.DevID 
						 --LEFT OUTER JOIN
       --                  R_StatusType AS RST ON RST.DevId = RPS.DevID AND RST.StatusCode = RPS.StatusCode LEFT OUTER JOIN
       --                  R_StatusType AS RSTL ON RSTL.DevId = R.DevID AND RSTL.StatusCode = R.lastStatus
		 WHERE rd.DevType = 2 and rd.Devid in (" + whereDevIds + @")  and  (R.StrReceiveDate between '" + SqlString(startdateBank.TextDate) + "' and '" + SqlString(enddateBank.TextDate) + @"')");
        }

        /// <summary>
        /// The ticked rows of gridCashDev and the cash page's dates are used to fill gridCash with
        /// DevType 0 records.
        /// </summary>
        private void radButton8_Click(object sender, EventArgs e)
        {
            var whereDevIds = "0";
            if ((gridCashDev.RowCount > 0))
            {
                if (gridCashDev.CurrentRow != null)
                {
                    if (gridCashDev.CurrentRow.RowType == RowType.Record)
                    {
                        for (int i = 0; i < gridCashDev.RowCount; i++)
                        {
                            if (gridCashDev.GetRow(i).RowType == RowType.Record)
                            {
                                if (gridCashDev.GetRow(i).Cells[0].Value != null)
                                {
                                    if (bool.Parse(gridCashDev.GetRow(i).Cells[0].Value.ToString()))
                                    {
                                        whereDevIds += ",'" + SqlString(gridCashDev.GetRow(i).Cells["DevID"].Value) + "'";
                                    }
                                }
                            }
                        }
                    }
                }
            }
            // This is the same shape as the bank query, without the bank-name column; duplicates
            // from the status join are merged by DISTINCT.
            gridCash.DataSource = Utility.DataAdapter(@"SELECT  distinct  RI.rowDesc,rd.DevName, R.StrReceiveDate, 
R.ReceiveNo,R.DetailCode2,  D1.DetailAccDesc AS CustName, R.Price,  R.RPPerson
FROM            RecPay AS R INNER JOIN
                         RecPayItem AS RI ON RI.idRP = R.idRP INNER JOIN
                         A_DetailAccIdent AS D1 ON RI.DetailCode1 = D1.DetailAccCode INNER JOIN
                         A_DetailAccIdent AS D2 ON R.DetailCode2 = D2.DetailAccCode  LEFT OUTER JOIN
                         R_RPStatus AS RPS ON RPS.idRP = R.idRP LEFT OUTER JOIN
                         R_Device AS RD ON RD.DevId = R.DevID 
						 --LEFT OUTER JOIN
       --                  R_StatusType AS RST ON RST.DevId = RPS.DevID AND RST.StatusCode = RPS.StatusCode LEFT OUTER JOIN
       --                  R_StatusType AS RSTL ON RSTL.DevId = R.DevID AND RSTL.StatusCode = R.lastStatus
		 WHERE rd.DevType = 0 and rd.Devid in (" + whereDevIds + @")  and  (R.StrReceiveDate between '" + SqlString(startdateCash.TextDate) + "' and '" + SqlString(enddateCash.TextDate) + @"')");
        }

        private void gridChequeDev_EndCustomEdit(object sender, EndCustomEditEventArgs e)
        {
            // Whatever was typed into a custom-edited cell, the committed value is always replaced
            // with 1.
            e.Value = 1;
        }

        private void gridChequeDev_RowCheckStateChanged(object sender, RowCheckStateChangeEventArgs e)
        {
            // The list starts empty on every event, so it holds at most the one DevID of the row
            // that changed, not every ticked row.
            string devideCodes = "";
            string cmdstr;
            // Only a checked row adds its DevID. Unchecking a row falls through to the devid 2
            // default.
            if (e.CheckState == RowCheckState.Checked)
            {
                if (e.Row != null)
                {
                    // The DevID is read from the row that raised the event, not from the grid's
                    // current row.
                    devideCodes += (devideCodes.Trim() == "" ? "" : ",") + "'" + SqlString(gridChequeDev.GetRow((object)e.Row).Cells["DevID"].Value) + "'";
                }
            }
            if (devideCodes.Trim() != "")
                cmdstr = "select StatusCode,StatusName from R_StatusType where devid in (" + devideCodes + ")";
            else
                cmdstr = "select StatusCode,StatusName from R_StatusType where devid in (2)";
            // Rebinding replaces the status list, so any statuses checked before the device tick
            // changed are lost and must be checked again.
            cmbChequeStatus.DataSource = Utility.DataAdapter(cmdstr);
        }
    }
}
