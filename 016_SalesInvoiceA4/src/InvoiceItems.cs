/*
 * Flat row model for the invoice reports. A list of these is assigned as the DataSource of
 * SalesInvoice and RetSalesInvoice, so every property is plain auto-implemented data with no logic
 * or validation. Invoice reads FactNo and FactDate from the first element to update the print
 * count after printing. Most value-typed properties are nullable, so an unset value stays null
 * rather than zero.
 */
using System;
using System.Drawing;

namespace SalesInvoiceA4
{
    public class InvoiceItems
    {
        /// <summary>
        /// The constructor is empty, so instances can be built with object initializers and every
        /// property starts at its default. That default is null for references and nullable types,
        /// and 0 for InvoiceType and NagdiDarsad.
        /// </summary>
        public InvoiceItems()
        {

        }
        public string InvName { get; set; }
        /// <summary>
        /// Int16? limits the code to the range -32768 through 32767, so a larger value cannot be
        /// stored here.
        /// </summary>
        public Int16? InvCode { get; set; }
        /// <summary>
        /// This value is passed with FactDate from the first row to
        /// InvoiceBiz.UpdateFactorPrintCount; a null on that row is passed on as null.
        /// </summary>
        public int? FactNo { get; set; }
        /// <summary>
        /// The date is held as int? rather than a date type, with strFactDate beside it as a
        /// separate string, and nothing here keeps the two in step.
        /// </summary>
        public int? FactDate { get; set; }
        public string strFactDate { get; set; }
        public string EconomicCode { get; set; }
        public string Address { get; set; }
        public int? BaseNo { get; set; }
        public int? RDBaseNo { get; set; }
        public string strBaseDate { get; set; }
        public string Email { get; set; }
        public string Spec10 { get; set; }
        public string Spec11 { get; set; }
        public string Spec14 { get; set; }
        public string spec15 { get; set; }
        public string ActArea { get; set; }
        public string Tel { get; set; }
        public int? DetailCode1 { get; set; }
        public string DetailAccDesc1 { get; set; }
        public int? DetailCode2 { get; set; }
        public string DetailAccDesc2 { get; set; }
        public string GoodCode { get; set; }
        public string GoodName { get; set; }
        public double? Amount { get; set; }
        public string CountUnit { get; set; }
        public double? Fee { get; set; }
        public double? Price { get; set; }
        public double? Puprice { get; set; }
        public double? Pfprice { get; set; }
        public string strExpireDate { get; set; }
        public int? BatchNo { get; set; }
        public string BatchYear { get; set; }
        public double? RedPercent { get; set; }
        public double? AddPercent { get; set; }
        public double? CreditDays { get; set; }
        public double? GoodTotal { get; set; }
        public double? FactPrice { get; set; }
        public double? AddTotal { get; set; }
        public double? RedTotal { get; set; }
        public string OfficeAdd { get; set; }
        public string FactoryAdd { get; set; }
        public string MyEconomicCode { get; set; }
        public string MyTel { get; set; }
        public string MyFax { get; set; }
        public bool? GoodFlag { get; set; }
        public int? InvNo { get; set; }
        public string factPriceText { get; set; }
        public int? FactCreditDays { get; set; }
        public string strInvDate { get; set; }
        public bool? compFlag { get; set; }
        public string CompanyName { get; set; }
        public string Description { get; set; }
        public string RowDesc { get; set; }
        public Int16? BaseTypeNo { get; set; }
        public string OtherSpec { get; set; }
        public double? Totprice { get; set; }
        public double? JAmount { get; set; }
        public double? JPrice { get; set; }
        public int? JRDNo { get; set; }
        public string Sarresid { get; set; }
        public double? Mandeh { get; set; }
        public string Batchdesc { get; set; }
        public int? GId { get; set; }
        public string FactSerialNo { get; set; }
        public string TotPriceText { get; set; }
        public string BaseCredit { get; set; }
        public string GName { get; set; }
        public string JStrBatch { get; set; }
        public string JStrExp { get; set; }
        public string MyDocChap { get; set; }
        public string DebitCardNo { get; set; }
        public int? MainFactNo { get; set; }
        /// <summary>
        /// This is a Bitmap reference set by whatever fills the list; this class neither creates
        /// nor disposes it.
        /// </summary>
        public Bitmap QRcode { get; set; }
        public bool? TTAC { get; set; }
        /// <summary>
        /// CurrentPage and TotalPages are strings, so any page numbering must already be formatted
        /// text when assigned.
        /// </summary>
        public string CurrentPage { get; set; }
        public string TotalPages { get; set; }
        public string SellerAddress { get; set; }
        public string SellerPostallCode { get; set; }
        public string SellerOrderNo { get; set; }
        public string SellerPath { get; set; }
        public string BuyerEconomicCode { get; set; }
        public string BuyerPostalCode { get; set; }
        /// <summary>
        /// This is one of only two non-nullable value-type properties, the other being NagdiDarsad;
        /// an unset InvoiceType reads as 0, not null.
        /// </summary>
        public int InvoiceType { get; set; }
        public string CityCode { get; set; }
        public string TotalValueAdded { get; set; }
        public string InvCardNo { get; set; }
        public string InvAccountNumber { get; set; }
        public string SecondUnit { get; set; }
        public string Sms { get; set; }
        public string FactorPreText { get; set; }                // پیش متن فاکتور

        /// <summary>
        /// Int32? is the same type as the int? used elsewhere in this class.
        /// </summary>
        public Int32? PrintCount { get; set; }
        public string Distributor { get; set; }
        public string VisitorMobile { get; set; }
        public string Temperature { get; set; }
        public string ManufacturerFinanceCode { get; set; }
        public string RefrigeratorDrug { get; set; }
        public string ChemotherapyDrug { get; set; }
        public string FactorBottomMessage { get; set; }
        public string BranchManagerName { get; set; }
        public string CustomerEconomicCode { get; set; }
        public string EconomicCodeNew { get; set; }
        public string BranchEconomicCodeNew { get; set; }

        public string ShabnamNumber { get; set; }

        public string GLN { get; set; }
        public string GLNInv { get; set; }

        public Double NagdiDarsad { get; set; }
        public string IRC { get; set; }

        // مجموع متغیر ها جهت نمایش
        public double? _countTotalProducts { get; set; }
        /// <summary>
        /// These underscore-prefixed nullable doubles stay null until assigned; no code in this
        /// class sums anything into them.
        /// </summary>
        public double? _fullAmountSum { get; set; }
        public double? _fullOffAmountSum { get; set; }
        public double? _offAmountSum { get; set; }
    }
}
