' The asset system's data access: the asset register As_zcMain, its lookup lists, the grid layout and its accounting documents.
Imports System.Data.SqlClient
Imports JMPUB

Namespace Asset.BaseClass
    Public Class Operation
        Public Enum EnmAssetDocType As Integer
            DocBuy = 1
            DocUse = 2
            DocTrans = 3
            DocSale = 4
            DocClear = 5
            DocCost = 6
            DocTransRet = 7
            ReturnSale = 8
            ReturnClear = 9
            ClearDoc = 10
            ZCJT = 11
        End Enum

        Private Function Cmd(ByVal Sql As String, ByVal Trans As SqlTransaction, ByVal ParamArray Args() As Object) As SqlCommand
            If Pub1.MyCn.State <> ConnectionState.Open Then Pub1.MyCn.Open()
            Dim C As New SqlCommand(Sql, Pub1.MyCn, Trans)
            For i As Integer = 0 To Args.Length - 1
                C.Parameters.AddWithValue("@p" & i, If(Args(i) Is Nothing, DBNull.Value, Args(i)))
            Next
            Return C
        End Function

        ''' <summary>
        ''' Runs the query outside any transaction and fills every result set it returns; the
        ''' callers in this file read Tables(0).
        ''' </summary>
        Private Function Ds(ByVal Sql As String, ByVal ParamArray Args() As Object) As DataSet
            Dim R As New DataSet
            Using A As New SqlDataAdapter(Cmd(Sql, Nothing, Args))
                A.Fill(R)
            End Using
            Return R
        End Function

        ' Rows affected, or -1 (with the error pushed) when the statement fails.
        Private Function Exec(ByVal Sql As String, ByVal Trans As SqlTransaction, ByVal ParamArray Args() As Object) As Integer
            ' Only SqlException becomes -1; any other exception reaches the caller. Callers test
            ' for < 0, because 0 rows affected is a normal result, not an error.
            Try
                Return Cmd(Sql, Trans, Args).ExecuteNonQuery()
            Catch ex As SqlException
                SQLLib.PushErr(ex.Message)
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' An empty BH returns the whole register in plate order. Otherwise it returns the rows
        ''' with that plate; frmEquipmentUpdate reads Rows(0) and treats no row as a missing asset.
        ''' </summary>
        Public Function GetDataSetZC(Optional ByVal BH As String = "") As DataSet
            If BH = "" Then Return Ds("SELECT * FROM As_zcMain ORDER BY bh")
            Return Ds("SELECT * FROM As_zcMain WHERE bh = @p0", BH)
        End Function

        ' The next plate of a cost centre (its highest plate + 1); no row when the centre has none yet.
        Public Function GetDataSetZCMax(ByVal sybm As String) As DataSet
            ' Every plate of the centre is cast to bigint, so a non-numeric plate there makes the
            ' query fail. HAVING COUNT(*) > 0 turns an empty centre into no row instead of a NULL
            ' row, and Create_Bh takes that as the cue to use the default first number. Example:
            ' plates 1001 and 1005 give maxbh "1006".
            Return Ds("SELECT CAST(MAX(CAST(bh AS bigint)) + 1 AS nvarchar(50)) AS maxbh FROM As_zcMain WHERE sybm = @p0 HAVING COUNT(*) > 0", sybm)
        End Function

        Public Function GetDataGridViewList() As DataSet
            Return Ds("SELECT * FROM As_DataGridViewList ORDER BY sortno")
        End Function

        ' Asset names are the goods of the categories of class 4.
        Public Function GetDataSetBaseZcmc() As DataSet
            ' ID is the good code, the key DeleteBaseZcmc takes to remove the good.
            Return Ds("SELECT GoodCode AS ID, GoodName AS zcmc, CountUnit AS jldw FROM Good WHERE CatCode IN (SELECT CatCode FROM GoodCategory WHERE CatclassCode = 4) ORDER BY GoodName")
        End Function

        Public Function GetDataSetBaseZclb(Optional ByVal zclb As String = "") As DataSet
            If zclb = "" Then Return Ds("SELECT * FROM As_BaseZclb ORDER BY ID")
            Return Ds("SELECT * FROM As_BaseZclb WHERE zclb = @p0", zclb)
        End Function

        ''' <summary>
        ''' Each simple lookup is a table As_Base&lt;Name&gt; whose value column is also named
        ''' &lt;Name&gt;, so one name builds the whole query. Name goes into the SQL text rather
        ''' than a parameter; every caller in this file passes a fixed literal.
        ''' </summary>
        Private Function Base(ByVal Name As String) As DataSet
            Return Ds("SELECT ID, " & Name & " FROM As_Base" & Name & " ORDER BY " & Name)
        End Function
        Public Function GetDataSetBaseZjfs() As DataSet
            Return Base("zjfs")
        End Function
        ' Cost centres are the detail accounts of the classes of type 4.
        Public Function GetDataSetBaseSybm() As DataSet
            ' The columns are aliased ID and sybm so the result has the same shape as the other
            ' lookup lists.
            Return Ds("SELECT D.DetailAccCode AS ID, D.DetailAccDesc AS sybm FROM A_DetailAccIdent D INNER JOIN A_DetailClass C ON D.DetailClass = C.ClassCode WHERE ClassType = 4 ORDER BY D.DetailAccDesc")
        End Function
        Public Function GetDataSetBaseSyqk() As DataSet
            Return Base("syqk")
        End Function
        Public Function GetDataSetBaseCfdd() As DataSet
            Return Base("cfdd")
        End Function
        Public Function GetDataSetBaseBgry() As DataSet
            Return Base("bgry")
        End Function
        Public Function GetDataSetBaseJldw() As DataSet
            Return Base("jldw")
        End Function
        Public Function GetDataSetBaseQlfs() As DataSet
            Return Base("qlfs")
        End Function
        ''' <summary>
        ''' Create_Bh reads firstNO from the first row as the plate of a cost centre that has no
        ''' assets yet.
        ''' </summary>
        Public Function GetDataSetBaseDefaultNO() As DataSet
            Return Ds("SELECT * FROM As_BaseDefaultNO")
        End Function

        ''' <summary>
        ''' Returns Exec's result: the number of rows inserted, or -1 on an SQL error.
        ''' </summary>
        Private Function InsertBase(ByVal Name As String, ByVal Value As String) As Integer
            Return Exec("INSERT INTO As_Base" & Name & " (" & Name & ") VALUES (@p0)", Nothing, Value)
        End Function
        Public Function InsertBaseZjfs(ByVal Value As String) As Integer
            Return InsertBase("zjfs", Value)
        End Function
        Public Function InsertBaseSyqk(ByVal Value As String) As Integer
            Return InsertBase("syqk", Value)
        End Function
        Public Function InsertBaseCfdd(ByVal Value As String) As Integer
            Return InsertBase("cfdd", Value)
        End Function
        Public Function InsertBaseBgry(ByVal Value As String) As Integer
            Return InsertBase("bgry", Value)
        End Function
        Public Function InsertBaseJldw(ByVal Value As String) As Integer
            Return InsertBase("jldw", Value)
        End Function
        Public Function InsertBaseQlfs(ByVal Value As String) As Integer
            Return InsertBase("qlfs", Value)
        End Function

        ''' <summary>
        ''' An ID that matches no row gives 0, not -1.
        ''' </summary>
        Private Function DeleteBase(ByVal Name As String, ByVal ID As String) As Integer
            Return Exec("DELETE FROM As_Base" & Name & " WHERE ID = @p0", Nothing, ID)
        End Function
        ''' <summary>
        ''' Asset names are goods (see GetDataSetBaseZcmc), so this deletes the good row itself by
        ''' its code.
        ''' </summary>
        Public Function DeleteBaseZcmc(ByVal ID As String) As Integer
            Return Exec("DELETE FROM Good WHERE GoodCode = @p0", Nothing, ID)
        End Function
        Public Function DeleteBaseZjfs(ByVal ID As String) As Integer
            Return DeleteBase("zjfs", ID)
        End Function
        Public Function DeleteBaseSybm(ByVal ID As String) As Integer
            Return DeleteBase("sybm", ID)
        End Function
        Public Function DeleteBaseSyqk(ByVal ID As String) As Integer
            Return DeleteBase("syqk", ID)
        End Function
        Public Function DeleteBaseCfdd(ByVal ID As String) As Integer
            Return DeleteBase("cfdd", ID)
        End Function
        Public Function DeleteBaseBgry(ByVal ID As String) As Integer
            Return DeleteBase("bgry", ID)
        End Function
        Public Function DeleteBaseJldw(ByVal ID As String) As Integer
            Return DeleteBase("jldw", ID)
        End Function
        Public Function DeleteBaseQlfs(ByVal ID As String) As Integer
            Return DeleteBase("qlfs", ID)
        End Function

        ''' <summary>
        ''' True when at least one register row has the plate.
        ''' </summary>
        Public Function CheckExistanceZC(ByVal BH As String) As Boolean
            Return Ds("SELECT bh FROM As_zcMain WHERE bh = @p0", BH).Tables(0).Rows.Count > 0
        End Function

        Public Function CheckExistanceGood(ByVal GoodCode As String) As Boolean
            Return Ds("SELECT GoodCode FROM Good WHERE GoodCode = @p0", GoodCode).Tables(0).Rows.Count > 0
        End Function

        ' A new asset name: a good under the first category of class 4, coded after the highest code there, past the codes other goods hold; -1 (with the error pushed) when there is no such category.
        Public Function AssetGoodInsert(ByVal Name As String, ByVal Unit As String, ByVal Trans As SqlTransaction) As Integer
            ' Worked example: the category is 3 and already holds 30001 and 30002, while 30003
            ' belongs to a good of another category. m.n is 30002. The candidates k.n >= 30002 are
            ' 30002, which is rejected because 30003 exists, and 30003, whose next code 30004 is
            ' free, so 30004 is inserted. With no goods in the category, m.n is 30000 (from
            ' CatCode * 10000) and the code becomes 30001 if that is free. Non-numeric codes
            ' become NULL through TRY_CAST and never match.
            AssetGoodInsert = Exec("INSERT INTO Good (GoodCode, GoodName, CountUnit, CatCode) SELECT TOP 1 CAST(k.n + 1 AS nvarchar(30)), @p0, @p1, m.CatCode" &
                        " FROM (SELECT c.CatCode, ISNULL(MAX(CAST(g.GoodCode AS bigint)), c.CatCode * 10000) AS n FROM (SELECT MIN(CatCode) AS CatCode FROM GoodCategory WHERE CatclassCode = 4) c LEFT JOIN Good g ON g.CatCode = c.CatCode WHERE c.CatCode IS NOT NULL GROUP BY c.CatCode) m" &
                        " JOIN (SELECT TRY_CAST(GoodCode AS bigint) AS n FROM Good UNION SELECT CatCode * 10000 FROM GoodCategory) k ON k.n >= m.n WHERE NOT EXISTS (SELECT 1 FROM Good WHERE GoodCode = CAST(k.n + 1 AS nvarchar(30))) ORDER BY k.n", Trans, Name, Unit)
            ' Zero rows inserted is treated as the missing-category case. It is mapped to -1, so
            ' callers see it the same way as an SQL error.
            If AssetGoodInsert = 0 Then SQLLib.PushErr("گروه کالای طبقه اموال تعریف نشده است") : AssetGoodInsert = -1
        End Function

        Private Shared ReadOnly ZcCols() As String = {"bh", "mc", "xh", "zclb", "gbbh", "xxpz", "sccj", "sccjDesc", "ccrq", "zjfs", "sybm", "syqk", "cfdd", "bgry", "rzrq", "sl", "dw", "dj", "zcyz", "ljzj", "zcjz", "jczl", "zjff", "nx", "djrq", "djr",
            "DetailCode", "tempdocno", "docyear", "rdno", "invname", "tempdocnouse", "docyearuse", "rdnouse", "yearrdnouse", "idAutoDocBuy", "idAutoDocUse", "Tax", "memo", "valdispose"}

        ' Dates are kept as day numbers; the screens give them as text.
        Private Function Dn(ByVal D As String) As Integer
            ' Text containing a slash goes through DateConvert.DtoN. Anything else is read with
            ' Val as an existing day number, so "12345" gives 12345, and an empty or non-numeric
            ' string gives 0.
            Return If(InStr(D, "/") > 0, DateConvert.DtoN(D), CInt(Val(D)))
        End Function

        ''' <summary>
        ''' Only Ccrq, Rzrq and Login pass through Dn; every other value is sent as given, and
        ''' Nothing becomes NULL in Cmd.
        ''' </summary>
        Private Function ZcValues(ByVal Z As cZcMain) As Object()
            Return New Object() {Z.BH, Z.MC, Z.XH, Z.Zclb, Z.Gjbh, Z.Xxpz, Z.Sccj, Z.SccjDesc, Dn(Z.Ccrq), Z.Zjfs, Z.Sybm, Z.Syqk, Z.Cfdd, Z.Bgry, Dn(Z.Rzrq), Z.SL, Z.DW, Z.DJ, Z.YZ, Z.Ljzj, Z.JZ, Z.Jczl, Z.Zjff, Z.Nx, Dn(Z.Login), Z.Loginer,
                Z.DetailCode, Z.tempdocno, Z.docyear, Z.rdno, Z.invname, Z.tempdocnouse, Z.docyearuse, Z.rdnoUse, Z.yearrdnoUse, Z.idAutoDocBuy, Z.idAutoDocUse, Z.Tax, Z.Memo, Z.ValDispose}
        End Function

        Public Function InsertZcMainWithTrans(ByVal Z As cZcMain, ByVal Trans As SqlTransaction) As Integer
            Dim P As New List(Of String)
            For i As Integer = 0 To ZcCols.Length - 1
                P.Add("@p" & i)
            Next
            Return Exec("INSERT INTO As_zcMain (" & String.Join(", ", ZcCols) & ") VALUES (" & String.Join(", ", P) & ")", Trans, ZcValues(Z))
        End Function

        ''' <summary>
        ''' Runs with no transaction.
        ''' </summary>
        Public Function InsertZcMain(ByVal Z As cZcMain) As Integer
            Return InsertZcMainWithTrans(Z, Nothing)
        End Function

        ' The row of OldBH (or BH) takes every value of Z, its plate included.
        Public Function UpdateZcMainWithTrans(ByVal Z As cZcMain, ByVal Trans As SqlTransaction) As Integer
            ' The key is bound as the extra parameter @p40 (ZcCols.Length). Because bh is also in
            ' the SET list, finding the row by OldBH lets a screen change the plate itself.
            ' Returns the rows updated: 0 when no row has the key, -1 on an SQL error.
            Dim S As New List(Of String)
            For i As Integer = 0 To ZcCols.Length - 1
                S.Add(ZcCols(i) & " = @p" & i)
            Next
            Dim V As New List(Of Object)(ZcValues(Z))
            ' An empty OldBH means the plate did not change, so the row is found by the new plate.
            V.Add(If(Z.OldBH = "", Z.BH, Z.OldBH))
            Return Exec("UPDATE As_zcMain SET " & String.Join(", ", S) & " WHERE bh = @p" & ZcCols.Length, Trans, V.ToArray)
        End Function

        ' The disposal is kept in As_zcClear with the asset's values as they stood.
        Public Function ClearZcMainWithTrans(ByVal Z As cZcMain, ByVal Trans As SqlTransaction) As Integer
            ' The asset's own columns are copied from its current As_zcMain row, the disposal
            ' fields come from Z, and the recording user and date come from Pub1. If no row has
            ' Z.BH, 0 rows are inserted. The register row is not removed here, so this has to run
            ' before DeleteZcMainWithTrans in the same transaction while the row still exists.
            Return Exec("INSERT INTO As_zcClear (bh, mc, xh, zclb, gbbh, xxpz, sybm, syqk, cfdd, bgry, sl, dw, dj, zcyz, ljzj, zcjz, qlfs, qlrq, qlr, invname, memo, tempdocno, docyear, idAutoDocBuy, djr, djrq)" &
                        " SELECT bh, mc, xh, zclb, gbbh, xxpz, sybm, syqk, cfdd, bgry, sl, dw, dj, zcyz, ljzj, zcjz, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10 FROM As_zcMain WHERE bh = @p0",
                        Trans, Z.BH, Z.Qlfs, Dn(Z.Qlrq), Z.Qlr, Z.invname, Z.Memo, Z.tempdocno, Z.docyear, Z.idAutoDocBuy, Pub1.MyUserName, Pub1.curDateN)
        End Function

        Public Function DeleteZcMainWithTrans(ByVal BH As String, ByVal Trans As SqlTransaction) As Integer
            Return Exec("DELETE FROM As_zcMain WHERE bh = @p0", Trans, BH)
        End Function

        ' The automatic document of the asset's purchase or use.
        Public Function GetAssetidAutoDoc(ByVal BH As String, ByVal DocType As EnmAssetDocType) As Long
            ' The CASE on @p1 reads idAutoDocUse only for DocUse (2); every other type reads
            ' idAutoDocBuy. A missing asset or a NULL id gives 0.
            Dim T As DataTable = Ds("SELECT CASE WHEN @p1 = 2 THEN idAutoDocUse ELSE idAutoDocBuy END FROM As_zcMain WHERE bh = @p0", BH, CInt(DocType)).Tables(0)
            If T.Rows.Count = 0 OrElse IsDBNull(T.Rows(0)(0)) Then Return 0
            Return CLng(T.Rows(0)(0))
        End Function

        ' The temporary document number and year the asset's purchase (or use) was posted with.
        Public Sub GetAssetTempDocno(ByVal BH As String, ByVal DocType As EnmAssetDocType, ByRef TempDocNo As Integer, ByRef DocYear As Integer)
            ' Picks columns in the same way as GetAssetidAutoDoc. When the asset is missing, the
            ' ByRef arguments keep what the caller passed in; NULL columns become 0 through
            ' ToString and Val.
            Dim T As DataTable = Ds("SELECT CASE WHEN @p1 = 2 THEN tempdocnouse ELSE tempdocno END, CASE WHEN @p1 = 2 THEN docyearuse ELSE docyear END FROM As_zcMain WHERE bh = @p0", BH, CInt(DocType)).Tables(0)
            If T.Rows.Count = 0 Then Exit Sub
            TempDocNo = Val(T.Rows(0)(0).ToString)
            DocYear = Val(T.Rows(0)(1).ToString)
        End Sub

        Public Function GetDocDesc(ByVal DocYear As String, ByVal TempDocNo As String) As String
            ' TempDocNo goes through Val so it is compared as a number. When no document matches,
            ' "-" is returned rather than an empty string.
            Dim T As DataTable = Ds("SELECT DocDesc FROM A_AccDocuments WHERE FinancYear = @p0 AND TempDocNo = @p1", DocYear, Val(TempDocNo)).Tables(0)
            If T.Rows.Count = 0 Then Return "-"
            Return T.Rows(0)(0).ToString
        End Function

        ' The documents are made by As_spAssetDoc (Mode 0 post, 1 reverse, 2 delete); IdAutoDoc returns the document. False when it reports an error.
        Private Function Doc(ByVal Trans As SqlTransaction, ByVal BH As String, ByVal DocType As EnmAssetDocType, ByVal DocDate As Integer, ByVal DetailCode As Object,
                             ByVal Amount As Double, ByVal Tax As Double, ByVal Mode As Integer, ByRef IdAutoDoc As Long, Optional ByVal zclb As Object = Nothing, Optional ByVal sybm As Object = Nothing) As Boolean
            Try
                ' The arguments bind by position as @p0 to @p10: plate, type, date, detail code,
                ' amount, tax, mode, class, centre, user code and financial year. DetailCode
                ' passes through Tools.NullCheck with "0" and then Val. A Nothing class or centre
                ' is sent as NULL.
                Dim C As SqlCommand = Cmd("EXEC As_spAssetDoc @p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @Id OUTPUT", Trans, BH, CInt(DocType), DocDate, Val(Tools.NullCheck(DetailCode, "0")), Amount, Tax, Mode, zclb, sybm, Pub1.MyUserCode, Pub1.objYear.Financyear)
                ' @Id is input and output. The value passed in reaches the procedure: the posting
                ' wrappers send 0, and the reverse and delete wrappers send the caller's id. After
                ' the call, the returned value overwrites IdAutoDoc, with 0 when it is NULL.
                C.Parameters.AddWithValue("@Id", IdAutoDoc).Direction = ParameterDirection.InputOutput
                C.ExecuteNonQuery()
                IdAutoDoc = Val(Tools.NullCheck(C.Parameters("@Id").Value, 0))
                Return True
            Catch ex As SqlException
                SQLLib.PushErr(ex.Message)
                Return False
            End Try
        End Function

        Public Function AssetDocGen(ByVal BH As String, ByVal DocType As EnmAssetDocType, ByVal Trans As SqlTransaction, ByVal DocDate As Integer, ByVal zclb As Object, ByVal sybm As Object) As Boolean
            ' Posts (mode 0) with no detail code, amount or tax, only class and centre. The ByRef
            ' id goes to a literal 0L, so the document id that comes back is dropped.
            Return Doc(Trans, BH, DocType, DocDate, 0, 0, 0, 0, 0L, zclb, sybm)
        End Function
        Public Function AssetDocClearGen(ByVal BH As String, ByVal DocType As EnmAssetDocType, ByVal DocDate As Integer, ByVal DetailCode As String, ByVal Amount As Double, ByVal Trans As SqlTransaction) As Boolean
            ' Posts (mode 0) with the given detail code and amount; as in AssetDocGen, the
            ' returned document id is not passed back.
            Return Doc(Trans, BH, DocType, DocDate, DetailCode, Amount, 0, 0, 0L)
        End Function
        Public Function AssetDocClearGenRet(ByVal BH As String, ByVal DocType As EnmAssetDocType, ByVal DocDate As Integer, ByVal DetailCode As String, ByVal Amount As Double, ByVal Trans As SqlTransaction, ByRef IdAutoDoc As Long) As Boolean
            ' Mode 1 (reverse). The caller's IdAutoDoc is sent in, and it holds the procedure's
            ' returned id afterwards.
            Return Doc(Trans, BH, DocType, DocDate, DetailCode, Amount, 0, 1, IdAutoDoc)
        End Function
        Public Function AssetDocClearGenDel(ByVal BH As String, ByVal DocType As EnmAssetDocType, ByVal DocDate As Integer, ByVal DetailCode As String, ByVal Amount As Double, ByVal Trans As SqlTransaction, ByRef IdAutoDoc As Long) As Boolean
            ' Mode 2 (delete), with IdAutoDoc passed in and back out as in AssetDocClearGenRet.
            Return Doc(Trans, BH, DocType, DocDate, DetailCode, Amount, 0, 2, IdAutoDoc)
        End Function
        Public Function AssetDocTamirGen(ByVal BH As String, ByVal DocType As EnmAssetDocType, ByVal DocDate As Integer, ByVal Amount As Object, ByVal Tax As Object, ByVal DetailCode As Object, ByVal Trans As SqlTransaction) As Boolean
            ' Amount and Tax arrive as Object and are turned into numbers by Val before the call.
            Return Doc(Trans, BH, DocType, DocDate, DetailCode, Val(Amount), Val(Tax), 0, 0L)
        End Function
        Public Function AssetDocTamirGenRet(ByVal BH As String, ByVal DocType As EnmAssetDocType, ByVal DocDate As Integer, ByVal Amount As Double, ByVal Tax As Double, ByVal DetailCode As Object, ByVal Trans As SqlTransaction) As Boolean
            ' Mode 1 with the id sent as 0, and the returned id dropped.
            Return Doc(Trans, BH, DocType, DocDate, DetailCode, Amount, Tax, 1, 0L)
        End Function
    End Class
End Namespace
