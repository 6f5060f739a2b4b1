/*
 * Increments the stored print count of the Fact row matching a number and date: the current value
 * is read first, then one update either sets it to 1 or adds one.
 */
using System.Data;
using JMPUB;

    namespace SalesInvoice.Biz
    {
        public class InvoiceBiz
        {
            public void UpdateFactorPrintCount(int? factNo, int? factDate)
            {
                string sql = string.Format("SELECT TOP 1 PrintCount  FROM Fact Where FactNo ={0} AND FactDate = {1}", factNo, factDate);
                DataTable dataTable = Utility.DataAdapter(sql);
                string printNumber = dataTable.Rows[0]["PrintCount"].ToString();
                string sql1 = string.Empty;
                // DBNull converts to an empty string, so a never-printed row is set to 1; adding 1
                // to NULL in SQL would leave it NULL.
                if (string.IsNullOrEmpty(printNumber))
                    sql1 = string.Format("Update Fact Set PrintCount = 1 Where FactNo ={0}  AND FactDate = {1}", factNo, factDate);
                else
                    sql1 = string.Format("Update Fact Set PrintCount = PrintCount + 1 Where FactNo ={0} AND FactDate = {1}", factNo, factDate);
                Utility.ExecuteNonQuery(Utility.cnn, CommandType.Text, sql1);
            }
        }
}
