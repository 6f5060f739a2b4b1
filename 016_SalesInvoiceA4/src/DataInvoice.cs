/*
 * Turns the rows of one invoice's DataTable into a list of InvoiceItems for an A4 sales invoice,
 * with a QR code image attached to each item. LoadData makes two passes over the rows. A loop
 * first builds invoice-wide totals and takes the value-added price from the row whose GoodCode is
 * "2208". A LINQ projection then copies each row's columns into an InvoiceItems and stamps the
 * same totals, value-added text, invoice type and a newly rendered QR bitmap onto every item. The
 * table's columns decide which of two projections runs, and the "2208" row is dropped from the
 * output in both; QRCode renders the payload text with ZXing.
 */
using DevExpress.XtraPrinting.BarCode;
using SalesInvoice.Biz;
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using ZXing;
using ZXing.Common;
using ZXing.QrCode;

namespace SalesInvoiceA4
{
  /// <summary>
  /// Holds no fields, so each LoadData call depends only on its arguments and local variables, and
  /// one instance can be reused for many invoices.
  /// </summary>
  public class DataInvoice
  {
    /// <summary>
    /// Expects dt to contain every column named in the projection, since the DataRow indexer throws
    /// ArgumentException for an unknown column name. Each unboxing cast such as (int?) or (double?)
    /// throws InvalidCastException unless the column's stored type matches exactly. companyName is
    /// used only in the QR payload, and invoiceType is copied unchanged onto each item. An empty
    /// table gives an empty list.
    /// </summary>
    public List<InvoiceItems> LoadData(DataTable dt, string companyName, int invoiceType)
    {
      // Result list, filled by a single AddRange after the totals loop has finished.
      List<InvoiceItems> invoiceItemsList = new List<InvoiceItems>();
      // Running sum of Amount over rows that are not "2208" and whose GoodFlag is false or DBNull.
      // It starts at 0 rather than null and every addend maps DBNull to 0, so the nullable sum
      // never becomes null.
      double? _countTotalProducts = new double?(0.0);
      // Running sum of RedPercent over every row that is not "2208", whatever its GoodFlag; DBNull
      // counts as 0.
      double? _offAmountSum = new double?(0.0);
      double? _offAmountSumVisit = new double?(0.0);
      // Running sum of Totprice over the same rows that feed _countTotalProducts.
      double? _fullAmountSum = new double?(0.0);
      // Assigned once, after the loop, from the two sums above.
      double? _fullOffAmountSum = new double?(0.0);
      // Text copied into TotalValueAdded on every item, and it stays "0" when no row has GoodCode
      // "2208". Example: a "2208" row with Price 1234567 gives "1,234,567". If several such rows
      // exist, the last one read wins.
      string valueAdded = "0";
      // This first pass only accumulates. The projection below reads the sums through its closure
      // when ToList runs, so they must be final by then.
      foreach (DataRow dataRow in dt.Rows)
      {
        // GoodCode is compared as text. A DBNull GoodCode becomes the empty string through
        // ToString, so such a row is counted here. It also passes the Where filter below, because
        // its mapped GoodCode is null, not "2208".
        if (dataRow["GoodCode"].ToString() != "2208")
        {
          double redPercent = Convert.IsDBNull(dataRow["RedPercent"]) ? 0.0 : Convert.ToDouble(dataRow["RedPercent"]);
          _offAmountSum += redPercent;
          // A DBNull GoodFlag counts as false, so that row's price and amount are added to the
          // sums. A column that is not boolean would throw on this unboxing cast.
          bool? goodFlag = Convert.IsDBNull(dataRow["GoodFlag"]) ? new bool?(false) : (bool?) dataRow["GoodFlag"];
          // Comparing a bool? with false is true only for a non-null false value. goodFlag cannot
          // be null here because DBNull was mapped to false above.
          if (goodFlag == false)
          {
            // Totprice must be stored as double for this unboxing to succeed. DBNull adds 0, which
            // keeps the nullable sum from becoming null.
            _fullAmountSum += Convert.IsDBNull(dataRow["Totprice"]) ? new double?(0.0) : (double?) dataRow["Totprice"];
            // Example: two flagged-false rows with Amount 3 and 2, plus a row with GoodFlag true
            // and Amount 5, give _countTotalProducts 5.
            _countTotalProducts += Convert.IsDBNull(dataRow["Amount"]) ? new double?(0.0) : (double?) dataRow["Amount"];
          }
        }
        else
          valueAdded = string.Format("{0:#,##0}", dataRow["Price"]);
      }
      // Computed after the loop so that it uses the final sums; it subtracts the summed RedPercent
      // values from the summed Totprice. Example: Totprice sums to 1000 and RedPercent sums to 15,
      // giving 985.
      _fullOffAmountSum = _fullAmountSum - _offAmountSum;
      // A MainFactNo column selects the first projection. That branch reads AddPercent and
      // RedPercent through (float?) before widening them, so those columns must be
      // single-precision there, and it sets MainFactNo. The second branch unboxes them straight to
      // double? and reads Spec14 and TTAC instead. Both branches fill BuyerPostalCode from
      // CityCode. Both set RefrigeratorDrug to "F" and ChemotherapyDrug to "T" whenever those
      // columns hold any non-DBNull value. Both filter out "2208" only after projecting, so a QR
      // bitmap is rendered for that row too.
      if (dt.Columns.Contains("MainFactNo"))
        invoiceItemsList.AddRange(dt.Rows.Cast<DataRow>().Select(dr => new InvoiceItems
        {
          ActArea = Convert.IsDBNull(dr["ActArea"]) ? null : (string) dr["ActArea"],
          AddPercent = Convert.IsDBNull(dr["AddPercent"]) ? null : (double?) (float?) dr["AddPercent"],
          Address = Convert.IsDBNull(dr["Address"]) ? null : (string) dr["Address"],
          AddTotal = Convert.IsDBNull(dr["AddTotal"]) ? null : (double?) dr["AddTotal"],
          Amount = Convert.IsDBNull(dr["Amount"]) ? null : (double?) dr["Amount"],
          BaseCredit = Convert.IsDBNull(dr["BaseCredit"]) ? null : (string) dr["BaseCredit"],
          BaseNo = Convert.IsDBNull(dr["BaseNo"]) ? null : (int?) dr["BaseNo"],
          BaseTypeNo = Convert.IsDBNull(dr["BaseTypeNo"]) ? null : (short?) dr["BaseTypeNo"],
          Batchdesc = Convert.IsDBNull(dr["Batchdesc"]) ? null : (string) dr["Batchdesc"],
          BatchNo = Convert.IsDBNull(dr["BatchNo"]) ? null : (int?) dr["BatchNo"],
          BatchYear = Convert.IsDBNull(dr["BatchYear"]) ? null : (string) dr["BatchYear"],
          CompanyName = Convert.IsDBNull(dr["CompanyName"]) ? null : (string) dr["CompanyName"],
          compFlag = Convert.IsDBNull(dr["compFlag"]) ? new bool?(false) : (bool?) dr["compFlag"],
          CountUnit = Convert.IsDBNull(dr["CountUnit"]) ? null : (string) dr["CountUnit"],
          CreditDays = Convert.IsDBNull(dr["CreditDays"]) ? null : (double?) dr["CreditDays"],
          DebitCardNo = Convert.IsDBNull(dr["DebitCardNo"]) ? null : (string) dr["DebitCardNo"],
          Description = Convert.IsDBNull(dr["Description"]) ? null : (string) dr["Description"],
          DetailAccDesc1 = Convert.IsDBNull(dr["DetailAccDesc1"]) ? null : (string) dr["DetailAccDesc1"],
          DetailAccDesc2 = Convert.IsDBNull(dr["DetailAccDesc2"]) ? null : (string) dr["DetailAccDesc2"],
          DetailCode1 = Convert.IsDBNull(dr["DetailCode1"]) ? null : (int?) dr["DetailCode1"],
          DetailCode2 = Convert.IsDBNull(dr["DetailCode2"]) ? null : (int?) dr["DetailCode2"],
          EconomicCode = Convert.IsDBNull(dr["EconomicCode"]) ? null : (string) dr["EconomicCode"],
          Email = Convert.IsDBNull(dr["Email"]) ? null : (string) dr["Email"],
          FactCreditDays = Convert.IsDBNull(dr["FactCreditDays"]) ? null : (int?) dr["FactCreditDays"],
          FactDate = Convert.IsDBNull(dr["FactDate"]) ? null : (int?) dr["FactDate"],
          FactNo = Convert.IsDBNull(dr["FactNo"]) ? null : (int?) dr["FactNo"],
          FactoryAdd = Convert.IsDBNull(dr["FactoryAdd"]) ? null : (string) dr["FactoryAdd"],
          FactPrice = Convert.IsDBNull(dr["FactPrice"]) ? null : (double?) dr["FactPrice"],
          factPriceText = Convert.IsDBNull(dr["factPriceText"]) ? null : (string) dr["factPriceText"],
          FactSerialNo = Convert.IsDBNull(dr["FactSerialNo"]) ? null : (string) dr["FactSerialNo"],
          Fee = Convert.IsDBNull(dr["Fee"]) ? null : (double?) dr["Fee"],
          GId = Convert.IsDBNull(dr["GId"]) ? null : (int?) dr["GId"],
          GName = Convert.IsDBNull(dr["GName"]) ? null : (string) dr["GName"],
          GoodCode = Convert.IsDBNull(dr["GoodCode"]) ? null : (string) dr["GoodCode"],
          GoodFlag = Convert.IsDBNull(dr["GoodFlag"]) ? new bool?(false) : (bool?) dr["GoodFlag"],
          GoodName = Convert.IsDBNull(dr["GoodName"]) ? null : (string) dr["GoodName"],
          GoodTotal = Convert.IsDBNull(dr["GoodTotal"]) ? null : (double?) dr["GoodTotal"],
          InvCode = Convert.IsDBNull(dr["InvCode"]) ? null : (short?) dr["InvCode"],
          InvName = Convert.IsDBNull(dr["InvName"]) ? null : (string) dr["InvName"],
          InvNo = Convert.IsDBNull(dr["InvNo"]) ? null : (int?) dr["InvNo"],
          JAmount = Convert.IsDBNull(dr["JAmount"]) ? null : (double?) dr["JAmount"],
          JPrice = Convert.IsDBNull(dr["JPrice"]) ? null : (double?) dr["JPrice"],
          JRDNo = Convert.IsDBNull(dr["JRDNo"]) ? null : (int?) dr["JRDNo"],
          JStrBatch = Convert.IsDBNull(dr["JStrBatch"]) ? null : (string) dr["JStrBatch"],
          JStrExp = Convert.IsDBNull(dr["JStrExp"]) ? null : (string) dr["JStrExp"],
          Mandeh = Convert.IsDBNull(dr["Mandeh"]) ? null : (double?) dr["Mandeh"],
          MyDocChap = Convert.IsDBNull(dr["MyDocChap"]) ? null : (string) dr["MyDocChap"],
          MyEconomicCode = Convert.IsDBNull(dr["MyEconomicCode"]) ? null : (string) dr["MyEconomicCode"],
          MyFax = Convert.IsDBNull(dr["MyFax"]) ? null : (string) dr["MyFax"],
          MyTel = Convert.IsDBNull(dr["MyTel"]) ? null : (string) dr["MyTel"],
          OfficeAdd = Convert.IsDBNull(dr["OfficeAdd"]) ? null : (string) dr["OfficeAdd"],
          OtherSpec = Convert.IsDBNull(dr["OtherSpec"]) ? null : (string) dr["OtherSpec"],
          Pfprice = Convert.IsDBNull(dr["Pfprice"]) ? null : (double?) dr["Pfprice"],
          Price = Convert.IsDBNull(dr["Price"]) ? null : (double?) dr["Price"],
          Puprice = Convert.IsDBNull(dr["Puprice"]) ? null : (double?) dr["Puprice"],
          RDBaseNo = Convert.IsDBNull(dr["RDBaseNo"]) ? null : (int?) dr["RDBaseNo"],
          RedPercent = Convert.IsDBNull(dr["RedPercent"]) ? null : (double?) (float?) dr["RedPercent"],
          RedTotal = Convert.IsDBNull(dr["RedTotal"]) ? null : (double?) dr["RedTotal"],
          RowDesc = Convert.IsDBNull(dr["RowDesc"]) ? null : (string) dr["RowDesc"],
          Sarresid = Convert.IsDBNull(dr["Sarresid"]) ? null : (string) dr["Sarresid"],
          Spec10 = Convert.IsDBNull(dr["Spec10"]) ? null : (string) dr["Spec10"],
          Spec11 = Convert.IsDBNull(dr["Spec11"]) ? null : (string) dr["Spec11"],
          spec15 = Convert.IsDBNull(dr["spec15"]) ? null : (string) dr["spec15"],
          strBaseDate = Convert.IsDBNull(dr["strBaseDate"]) ? null : (string) dr["strBaseDate"],
          strExpireDate = Convert.IsDBNull(dr["strExpireDate"]) ? null : (string) dr["strExpireDate"],
          strFactDate = Convert.IsDBNull(dr["strFactDate"]) ? null : (string) dr["strFactDate"],
          strInvDate = Convert.IsDBNull(dr["strInvDate"]) ? null : (string) dr["strInvDate"],
          Tel = Convert.IsDBNull(dr["Tel"]) ? null : (string) dr["Tel"],
          Totprice = Convert.IsDBNull(dr["Totprice"]) ? null : (double?) dr["Totprice"],
          TotPriceText = Convert.IsDBNull(dr["TotPriceText"]) ? null : (string) dr["TotPriceText"],
          MainFactNo = Convert.IsDBNull(dr["MainFactNo"]) ? null : (int?) dr["MainFactNo"],
          QRcode = QRCode(string.Concat(
            companyName,
            "\n",
            (Convert.IsDBNull(dr["FactNo"]) ? null : (int?) dr["FactNo"]).ToString(),
            (Convert.IsDBNull(dr["strFactDate"]) ? null : (string) dr["strFactDate"])?.Trim(),
            (Convert.IsDBNull(dr["DetailCode1"]) ? null : (int?) dr["DetailCode1"]).ToString())),
          InvoiceType = invoiceType,
          CityCode = Convert.IsDBNull(dr["CityCode"]) ? null : (string) dr["CityCode"],
          TotalValueAdded = valueAdded,
          InvCardNo = Convert.IsDBNull(dr["InvCardNo"]) ? null : (string) dr["InvCardNo"],
          InvAccountNumber = Convert.IsDBNull(dr["InvAccountNumber"]) ? null : (string) dr["InvAccountNumber"],
          SecondUnit = Convert.IsDBNull(dr["SecondUnit"]) ? null : (string) dr["SecondUnit"],
          Sms = Convert.IsDBNull(dr["Sms"]) ? null : (string) dr["Sms"],
          FactorPreText = Convert.IsDBNull(dr["FactorPreText"]) ? null : (string) dr["FactorPreText"],
          PrintCount = Convert.IsDBNull(dr["PrintCount"]) ? null : (int?) dr["PrintCount"],
          VisitorMobile = Convert.IsDBNull(dr["VisitorMobile"]) ? null : (string) dr["VisitorMobile"],
          Distributor = Convert.IsDBNull(dr["Distributor"]) ? null : (string) dr["Distributor"],
          Temperature = Convert.IsDBNull(dr["Temperature"]) ? null : (string) dr["Temperature"],
          ManufacturerFinanceCode = Convert.IsDBNull(dr["ManufacturerFinanceCode"]) ? null : (string) dr["ManufacturerFinanceCode"],
          RefrigeratorDrug = Convert.IsDBNull(dr["RefrigeratorDrug"]) ? null : "F",
          ChemotherapyDrug = Convert.IsDBNull(dr["ChemotherapyDrug"]) ? null : "T",
          FactorBottomMessage = Convert.IsDBNull(dr["FactorBottomMessage"]) ? null : (string) dr["FactorBottomMessage"],
          SellerAddress = Convert.IsDBNull(dr["InvAdress"]) ? null : (string) dr["InvAdress"],
          SellerPostallCode = Convert.IsDBNull(dr["Postalcode"]) ? null : (string) dr["Postalcode"],
          BranchManagerName = Convert.IsDBNull(dr["BranchManagerName"]) ? null : (string) dr["BranchManagerName"],
          CustomerEconomicCode = Convert.IsDBNull(dr["CustomerEconomicCode"]) ? null : (string) dr["CustomerEconomicCode"],
          EconomicCodeNew = Convert.IsDBNull(dr["EconomicCodeNew"]) ? null : (string) dr["EconomicCodeNew"],
          BranchEconomicCodeNew = Convert.IsDBNull(dr["BranchEconomicCodeNew"]) ? null : (string) dr["BranchEconomicCodeNew"],
          BuyerPostalCode = Convert.IsDBNull(dr["CityCode"]) ? null : (string) dr["CityCode"],
          ShabnamNumber = Convert.IsDBNull(dr["ShabnamNumber"]) ? null : (string) dr["ShabnamNumber"],
          GLN = Convert.IsDBNull(dr["GLN"]) ? null : (string) dr["GLN"],
          GLNInv = Convert.IsDBNull(dr["GLNInv"]) ? null : (string) dr["GLNInv"],
          NagdiDarsad = Convert.IsDBNull(dr["NagdiDarsad"]) ? 0.0 : (double) dr["NagdiDarsad"],
          _fullOffAmountSum = _fullOffAmountSum + _offAmountSumVisit,
          _fullAmountSum = _fullAmountSum + _offAmountSumVisit,
          _countTotalProducts = _countTotalProducts,
          _offAmountSum = _offAmountSum
        }).Where(w => w.GoodCode != "2208").Select(s => s).ToList());
      else
        invoiceItemsList.AddRange(dt.Rows.Cast<DataRow>().Select(dr => new InvoiceItems
        {
          ActArea = Convert.IsDBNull(dr["ActArea"]) ? null : (string) dr["ActArea"],
          AddPercent = Convert.IsDBNull(dr["AddPercent"]) ? null : (double?) dr["AddPercent"],
          Address = Convert.IsDBNull(dr["Address"]) ? null : (string) dr["Address"],
          AddTotal = Convert.IsDBNull(dr["AddTotal"]) ? null : (double?) dr["AddTotal"],
          Amount = Convert.IsDBNull(dr["Amount"]) ? null : (double?) dr["Amount"],
          BaseCredit = Convert.IsDBNull(dr["BaseCredit"]) ? null : (string) dr["BaseCredit"],
          BaseNo = Convert.IsDBNull(dr["BaseNo"]) ? null : (int?) dr["BaseNo"],
          BaseTypeNo = Convert.IsDBNull(dr["BaseTypeNo"]) ? null : (short?) dr["BaseTypeNo"],
          Batchdesc = Convert.IsDBNull(dr["Batchdesc"]) ? null : (string) dr["Batchdesc"],
          BatchNo = Convert.IsDBNull(dr["BatchNo"]) ? null : (int?) dr["BatchNo"],
          BatchYear = Convert.IsDBNull(dr["BatchYear"]) ? null : (string) dr["BatchYear"],
          CompanyName = Convert.IsDBNull(dr["CompanyName"]) ? null : (string) dr["CompanyName"],
          compFlag = Convert.IsDBNull(dr["compFlag"]) ? new bool?(false) : (bool?) dr["compFlag"],
          CountUnit = Convert.IsDBNull(dr["CountUnit"]) ? null : (string) dr["CountUnit"],
          CreditDays = Convert.IsDBNull(dr["CreditDays"]) ? null : (double?) dr["CreditDays"],
          DebitCardNo = Convert.IsDBNull(dr["DebitCardNo"]) ? null : (string) dr["DebitCardNo"],
          Description = Convert.IsDBNull(dr["Description"]) ? null : (string) dr["Description"],
          DetailAccDesc1 = Convert.IsDBNull(dr["DetailAccDesc1"]) ? null : (string) dr["DetailAccDesc1"],
          DetailAccDesc2 = Convert.IsDBNull(dr["DetailAccDesc2"]) ? null : (string) dr["DetailAccDesc2"],
          DetailCode1 = Convert.IsDBNull(dr["DetailCode1"]) ? null : (int?) dr["DetailCode1"],
          DetailCode2 = Convert.IsDBNull(dr["DetailCode2"]) ? null : (int?) dr["DetailCode2"],
          EconomicCode = Convert.IsDBNull(dr["EconomicCode"]) ? null : (string) dr["EconomicCode"],
          Email = Convert.IsDBNull(dr["Email"]) ? null : (string) dr["Email"],
          FactCreditDays = Convert.IsDBNull(dr["FactCreditDays"]) ? null : (int?) dr["FactCreditDays"],
          FactDate = Convert.IsDBNull(dr["FactDate"]) ? null : (int?) dr["FactDate"],
          FactNo = Convert.IsDBNull(dr["FactNo"]) ? null : (int?) dr["FactNo"],
          FactoryAdd = Convert.IsDBNull(dr["FactoryAdd"]) ? null : (string) dr["FactoryAdd"],
          FactPrice = Convert.IsDBNull(dr["FactPrice"]) ? null : (double?) dr["FactPrice"],
          factPriceText = Convert.IsDBNull(dr["factPriceText"]) ? null : (string) dr["factPriceText"],
          FactSerialNo = Convert.IsDBNull(dr["FactSerialNo"]) ? null : (string) dr["FactSerialNo"],
          Fee = Convert.IsDBNull(dr["Fee"]) ? null : (double?) dr["Fee"],
          GId = Convert.IsDBNull(dr["GId"]) ? null : (int?) dr["GId"],
          GName = Convert.IsDBNull(dr["GName"]) ? null : (string) dr["GName"],
          GoodCode = Convert.IsDBNull(dr["GoodCode"]) ? null : (string) dr["GoodCode"],
          GoodFlag = Convert.IsDBNull(dr["GoodFlag"]) ? new bool?(false) : (bool?) dr["GoodFlag"],
          GoodName = Convert.IsDBNull(dr["GoodName"]) ? null : (string) dr["GoodName"],
          GoodTotal = Convert.IsDBNull(dr["GoodTotal"]) ? null : (double?) dr["GoodTotal"],
          InvCode = Convert.IsDBNull(dr["InvCode"]) ? null : (short?) dr["InvCode"],
          InvName = Convert.IsDBNull(dr["InvName"]) ? null : (string) dr["InvName"],
          InvNo = Convert.IsDBNull(dr["InvNo"]) ? null : (int?) dr["InvNo"],
          JAmount = Convert.IsDBNull(dr["JAmount"]) ? null : (double?) dr["JAmount"],
          JPrice = Convert.IsDBNull(dr["JPrice"]) ? null : (double?) dr["JPrice"],
          JRDNo = Convert.IsDBNull(dr["JRDNo"]) ? null : (int?) dr["JRDNo"],
          JStrBatch = Convert.IsDBNull(dr["JStrBatch"]) ? null : (string) dr["JStrBatch"],
          JStrExp = Convert.IsDBNull(dr["JStrExp"]) ? null : (string) dr["JStrExp"],
          Mandeh = Convert.IsDBNull(dr["Mandeh"]) ? null : (double?) dr["Mandeh"],
          MyDocChap = Convert.IsDBNull(dr["MyDocChap"]) ? null : (string) dr["MyDocChap"],
          MyEconomicCode = Convert.IsDBNull(dr["MyEconomicCode"]) ? null : (string) dr["MyEconomicCode"],
          MyFax = Convert.IsDBNull(dr["MyFax"]) ? null : (string) dr["MyFax"],
          MyTel = Convert.IsDBNull(dr["MyTel"]) ? null : (string) dr["MyTel"],
          OfficeAdd = Convert.IsDBNull(dr["OfficeAdd"]) ? null : (string) dr["OfficeAdd"],
          OtherSpec = Convert.IsDBNull(dr["OtherSpec"]) ? null : (string) dr["OtherSpec"],
          Pfprice = Convert.IsDBNull(dr["Pfprice"]) ? null : (double?) dr["Pfprice"],
          Price = Convert.IsDBNull(dr["Price"]) ? null : (double?) dr["Price"],
          Puprice = Convert.IsDBNull(dr["Puprice"]) ? null : (double?) dr["Puprice"],
          RDBaseNo = Convert.IsDBNull(dr["RDBaseNo"]) ? null : (int?) dr["RDBaseNo"],
          RedPercent = Convert.IsDBNull(dr["RedPercent"]) ? null : (double?) dr["RedPercent"],
          RedTotal = Convert.IsDBNull(dr["RedTotal"]) ? null : (double?) dr["RedTotal"],
          RowDesc = Convert.IsDBNull(dr["RowDesc"]) ? null : (string) dr["RowDesc"],
          Sarresid = Convert.IsDBNull(dr["Sarresid"]) ? null : (string) dr["Sarresid"],
          Spec10 = Convert.IsDBNull(dr["Spec10"]) ? null : (string) dr["Spec10"],
          Spec11 = Convert.IsDBNull(dr["Spec11"]) ? null : (string) dr["Spec11"],
          Spec14 = Convert.IsDBNull(dr["Spec14"]) ? null : (string) dr["Spec14"],
          spec15 = Convert.IsDBNull(dr["spec15"]) ? null : (string) dr["spec15"],
          strBaseDate = Convert.IsDBNull(dr["strBaseDate"]) ? null : (string) dr["strBaseDate"],
          strExpireDate = Convert.IsDBNull(dr["strExpireDate"]) ? null : (string) dr["strExpireDate"],
          strFactDate = Convert.IsDBNull(dr["strFactDate"]) ? null : (string) dr["strFactDate"],
          strInvDate = Convert.IsDBNull(dr["strInvDate"]) ? null : (string) dr["strInvDate"],
          Tel = Convert.IsDBNull(dr["Tel"]) ? null : (string) dr["Tel"],
          Totprice = Convert.IsDBNull(dr["Totprice"]) ? null : (double?) dr["Totprice"],
          TotPriceText = Convert.IsDBNull(dr["TotPriceText"]) ? null : (string) dr["TotPriceText"],
          QRcode = QRCode(string.Concat(
            companyName,
            "\n",
            (Convert.IsDBNull(dr["FactNo"]) ? null : (int?) dr["FactNo"]).ToString(),
            (Convert.IsDBNull(dr["strFactDate"]) ? null : (string) dr["strFactDate"])?.Trim(),
            (Convert.IsDBNull(dr["DetailCode1"]) ? null : (int?) dr["DetailCode1"]).ToString())),
          InvoiceType = invoiceType,
          CityCode = Convert.IsDBNull(dr["CityCode"]) ? null : (string) dr["CityCode"],
          TotalValueAdded = valueAdded,
          InvCardNo = Convert.IsDBNull(dr["InvCardNo"]) ? null : (string) dr["InvCardNo"],
          InvAccountNumber = Convert.IsDBNull(dr["InvAccountNumber"]) ? null : (string) dr["InvAccountNumber"],
          SecondUnit = Convert.IsDBNull(dr["SecondUnit"]) ? null : (string) dr["SecondUnit"],
          Sms = Convert.IsDBNull(dr["Sms"]) ? null : (string) dr["Sms"],
          FactorPreText = Convert.IsDBNull(dr["FactorPreText"]) ? null : (string) dr["FactorPreText"],
          PrintCount = Convert.IsDBNull(dr["PrintCount"]) ? null : (int?) dr["PrintCount"],
          VisitorMobile = Convert.IsDBNull(dr["VisitorMobile"]) ? null : (string) dr["VisitorMobile"],
          Distributor = Convert.IsDBNull(dr["Distributor"]) ? null : (string) dr["Distributor"],
          Temperature = Convert.IsDBNull(dr["Temperature"]) ? null : (string) dr["Temperature"],
          ManufacturerFinanceCode = Convert.IsDBNull(dr["ManufacturerFinanceCode"]) ? null : (string) dr["ManufacturerFinanceCode"],
          RefrigeratorDrug = Convert.IsDBNull(dr["RefrigeratorDrug"]) ? null : "F",
          ChemotherapyDrug = Convert.IsDBNull(dr["ChemotherapyDrug"]) ? null : "T",
          FactorBottomMessage = Convert.IsDBNull(dr["FactorBottomMessage"]) ? null : (string) dr["FactorBottomMessage"],
          SellerAddress = Convert.IsDBNull(dr["InvAdress"]) ? null : (string) dr["InvAdress"],
          SellerPostallCode = Convert.IsDBNull(dr["Postalcode"]) ? null : (string) dr["Postalcode"],
          BranchManagerName = Convert.IsDBNull(dr["BranchManagerName"]) ? null : (string) dr["BranchManagerName"],
          CustomerEconomicCode = Convert.IsDBNull(dr["CustomerEconomicCode"]) ? null : (string) dr["CustomerEconomicCode"],
          EconomicCodeNew = Convert.IsDBNull(dr["EconomicCodeNew"]) ? null : (string) dr["EconomicCodeNew"],
          BranchEconomicCodeNew = Convert.IsDBNull(dr["BranchEconomicCodeNew"]) ? null : (string) dr["BranchEconomicCodeNew"],
          ShabnamNumber = Convert.IsDBNull(dr["ShabnamNumber"]) ? null : (string) dr["ShabnamNumber"],
          GLN = Convert.IsDBNull(dr["GLN"]) ? null : (string) dr["GLN"],
          GLNInv = Convert.IsDBNull(dr["GLNInv"]) ? null : (string) dr["GLNInv"],
          NagdiDarsad = Convert.IsDBNull(dr["NagdiDarsad"]) ? 0.0 : (double) dr["NagdiDarsad"],
          BuyerPostalCode = Convert.IsDBNull(dr["CityCode"]) ? null : (string) dr["CityCode"],
          TTAC = Convert.IsDBNull(dr["TTAC"]) ? new bool?(false) : (bool?) dr["TTAC"],
          _fullOffAmountSum = _fullOffAmountSum + _offAmountSumVisit,
          _fullAmountSum = _fullAmountSum + _offAmountSumVisit,
          _countTotalProducts = _countTotalProducts,
          _offAmountSum = _offAmountSum
        }).Where(w => w.GoodCode != "2208").Select(s => s).ToList());
      // Holds one item per input row except "2208" rows, in table order. Every item carries the
      // same totals, TotalValueAdded and InvoiceType.
      return invoiceItemsList;
    }

    /// <summary>
    /// Renders QRData as a 170-by-170 pixel QR code bitmap. Callers pass companyName, a newline,
    /// then FactNo, the trimmed strFactDate and DetailCode1 joined with no separator. A DBNull
    /// value adds an empty string, because ToString on a null nullable returns "". Example:
    /// companyName "X", FactNo 125, date text "D" and DetailCode1 40 give "X\n125D40".
    /// </summary>
    private Bitmap QRCode(string QRData)
    {
      // Options are built afresh on every call, which means once per projected row.
      QrCodeEncodingOptions qrCodeEncodingOptions = new QrCodeEncodingOptions();
      // Leaves out the ECI header that would declare the character set inside the symbol. Readers
      // then decode the bytes without that declaration.
      qrCodeEncodingOptions.DisableECI = true;
      // The payload text is encoded as UTF-8, which matters for any non-ASCII characters in the
      // company name or date text.
      qrCodeEncodingOptions.CharacterSet = "UTF-8";
      // Requested output size in pixels for the rendered code; the height matches the width,
      // giving a square image.
      qrCodeEncodingOptions.Width = 170;
      qrCodeEncodingOptions.Height = 170;
      // ZXing's writer, whose Write returns a System.Drawing Bitmap built from the encoded matrix
      // and the options above.
      BarcodeWriter barcodeWriter = new BarcodeWriter();
      barcodeWriter.Options = qrCodeEncodingOptions;
      // Selects QR encoding, since setting the options alone does not choose the symbology.
      barcodeWriter.Format = BarcodeFormat.QR_CODE;
      // The payload is trimmed first, so leading or trailing whitespace is dropped. For example,
      // an empty companyName makes the leading "\n" disappear. The bitmap from Write is copied
      // into a new Bitmap, which is returned and stored on the item.
      return new Bitmap(barcodeWriter.Write(QRData.Trim()));
    }
  }
}
