' Form-side helpers for the goods receipt/delivery grid vsfGoodList and its save transaction. Grid
' columns carry meaning across these routines: 5 is the good code, 7 the batch number, 8 the
' financial year, 13 the deliverable amount, and 24 and 26 the keys that tie rows to a base label
' or a transfer document. StableAmount and CuttingBatch rewrite single rows. SubTypeGroups and
' FindBaseTypeGroup drive cmbTypeGroups from the form's type fields. createTempTable, BatchSave
' and DropTempTable all run inside the caller's transaction and report failure through
' SQLLib.PushErr at ErrLevel_.
Imports JMPUB
Imports JMPUB.mduRS
Imports JMPUB.Pub1
Imports CodeReportSQLClass.ProtectReport
Imports Xpo.Modules.ModuleResources.DBUpdater
Imports InvAcc.FarsiConversion
Imports System.ComponentModel
Imports Telerik.WinControls.UI
Imports InvAcc.UpdaterCustomized

Imports GoodTransfer.CommonFuntionalities
Imports C1.Win.C1FlexGrid
Imports System.Runtime.InteropServices
Imports System.Guid
Imports InvAcc.Redistribution
Imports InvAcc.Redistribution.Batch_Item
Imports Plugins

Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm


#Region " Fields "

#End Region


#Region " Public Function "

    ''' <summary>
    ''' Sets column 13 of Row_ to Amount_ minus what other rows sharing the same key already claim,
    ''' and never lets it go below zero. For example, with Amount_ 10 and matching rows holding 3
    ''' and 4, the result is 3. If those rows hold 12 instead, the result is "0".
    ''' </summary>
    Public Sub StableAmount(ByRef Row_ As Short, ByRef Amount_ As Double)
        Dim I_ As Short
        Dim OldAmount_ As Double
        Dim oldRow_ As Short
        Dim IsBase_ As Boolean

        OldAmount_ = 0
        IsBase_ = True

        'ذخيره سطر جاري در فلکس گريد-شروع
        With vsfGoodList
            oldRow_ = CShort(.Row)
            'مشخص کردن که برچسب پايه است يا سند انتقال
            If Trim(.TextMatrix(Row_, 24)) <> "" Then
                IsBase_ = True
            Else
                IsBase_ = False
            End If

            'محاسبه مقاديري که در اسناد قبلي تحويلداري يا انتقال شده است
            For I_ = 1 To .Rows - 1
                If IsBase_ = True And .ValueMatrix(I_, 24) = .ValueMatrix(Row_, 24) And I_ <> Row_ Then
                    ' Blank amount cells are skipped, but any non-numeric text makes CDbl raise.
                    If Trim(.TextMatrix(I_, 13)) <> "" Then
                        OldAmount_ = OldAmount_ + CDbl(.TextMatrix(I_, 13))
                    End If
                End If
                If IsBase_ = False And .ValueMatrix(I_, 26) = .ValueMatrix(Row_, 26) And I_ <> Row_ Then
                    If Trim(.TextMatrix(I_, 13)) <> "" Then
                        OldAmount_ = OldAmount_ + CDbl(.TextMatrix(I_, 13))
                    End If
                End If
            Next

            'مقدار قابل تحويل جاري مجدد محاسبه ميشود
            If Amount_ < OldAmount_ Then
                .TextMatrix(Row_, 13) = "0"
            Else
                .TextMatrix(Row_, 13) = CStr(Amount_ - OldAmount_)
            End If
            '-علي رغم اينکه قبلا خود فلکس گريد نمايش داده شده است اين شرط براي ان است که هنگام
            '-فراخواني از ان شکايت ننمايد
            .Row = oldRow_
        End With

    End Sub

    ''' <summary>
    ''' Returns True only when the selected type has type groups. In that case it binds them to
    ''' cmbTypeGroups and shows the combo; otherwise the group controls are hidden.
    ''' </summary>
    Public Function SubTypeGroups() As Boolean

        Dim tmpStr As String


        SubTypeGroups = False

        If Trim(txtTypeNo.Text) = "" Then

            lblTypeGroups.Visible = False
            txtTypeGroups.Visible = False
            cmbTypeGroups.Visible = False

        Else

            ' TypeMode is varRdType shifted by one, so a varRdType of 0 queries TypeMode 1. The
            ' blank check uses txtTypeNo, but the query takes dcmTypeNo.SelectedValue.
            tmpStr = "Select TGA.TGCode , TG.TGName " & _
                    " From TypeGroupsAccess    TGA" & _
                    " Join    TypeGroups  TG  On  TG.TGCode   =   TGA.TGCode" & _
                    "  Where   TypeMode = " & CStr(varRdType + 1) & "  and  TypeNo  =" & dcmTypeNo.SelectedValue

            RSTypeGroups = Sqllib.SelectX(tmpStr)

            If RSTypeGroups.Rows.Count > 0 Then
                cmbTypeGroups.DataSource = RSTypeGroups
                SubTypeGroups = True
                lblTypeGroups.Visible = True
                cmbTypeGroups.Visible = True

            Else
                lblTypeGroups.Visible = False
                txtTypeGroups.Visible = False
                cmbTypeGroups.Visible = False
            End If

            ' Only the field reference is cleared; the combo still holds the table as its
            ' DataSource.
            RSTypeGroups = Nothing
        End If

    End Function

    ''' <summary>
    ''' Returns the type group of the base document, or 0 when either argument is blank, the type
    ''' has no rows, or TypeGroupBaseRetrieve is off.
    ''' </summary>
    Public Function FindBaseTypeGroup(ByRef BaseYear_ As String, ByRef BaseNo_ As String) As Integer
        Dim RS As DataTable


        FindBaseTypeGroup = 0
        If Trim(BaseYear_) = "" Or Trim(BaseNo_) = "" Then Exit Function

        RS = Sqllib.UseX("GoodRDType_V", " RecDlvType = " & Val(txtTypeNo.Text) & " And RDType = " & varRdType)

        If RS.Rows.Count > 0 Then
            If CBool(RS.Rows(0).Item("TypeGroupBaseRetrieve")) Then

                ' RDorBase_ chooses between a receipt/delivery document and a base document as the
                ' source.
                If RDorBase_ = True Then

                    ' The source document has the opposite RdType: "1" looks up 2, and any other
                    ' value looks up 1.
                    RS = Sqllib.UseX("GoodRecDlvV", " FinancYear='" & Replace(Trim(BaseYear_), "'", "''") & "'  and RDNo=" & Val(BaseNo_) &
                                   " And TypeNo=" & Trim(BaseTypeNo_) &
                                   " And RdType = " & IIf(Trim(varRdType) = "1", "2", "1"))

                    If RS.Rows.Count > 0 Then

                        If Not IsDBNull(RS.Rows(0).Item("TGCode")) Then
                            FindBaseTypeGroup = RS.Rows(0).Item("TGCode")
                        Else
                            ' When the document has no group, the current combo selection is used,
                            ' with 0 as the NullCheck default.
                            FindBaseTypeGroup = Tools.NullCheck(cmbTypeGroups.SelectedValue, 0)
                        End If
                        ' Locks the combo once a source document is found, so the group stays the
                        ' inherited one.
                        cmbTypeGroups.Enabled = False
                    End If

                Else

                    RS = Sqllib.UseX("GoodRDBaseV", " FinancYear='" & Replace(Trim(BaseYear_), "'", "''") & "'  and RDBaseNo=" & Val(BaseNo_) & " And TypeNo=" & Trim(BaseTypeNo_))

                    If RS.Rows.Count > 0 Then
                        FindBaseTypeGroup = IIf(IsDBNull(RS.Rows(0).Item("TGCode")), 0, RS.Rows(0).Item("TGCode"))
                    End If
                End If
            End If
        End If

        RS.Dispose()

    End Function

    ''' <summary>
    ''' Splits a "●"-separated batch string into grid columns. For "A●B●C●D●Key: V", column 7 gets
    ''' "A", column 8 gets "B" and column 9 gets "V".
    ''' </summary>
    Public Sub CuttingBatch(ByRef Row_ As Integer, ByRef Col_ As Integer, ByRef BatchString_ As String)

        On Error GoTo err

        Dim TempArr() As String

        With vsfGoodList

            ' A blank string clears all three batch columns of the row.
            If Trim(BatchString_) = "" Then
                .TextMatrix(Row_, 8) = ""
                .TextMatrix(Row_, 7) = ""
                .TextMatrix(Row_, 9) = ""
            Else

                TempArr = Split(BatchString_, "●")

                If Not TempArr(1) Is Nothing Then .TextMatrix(Row_, 8) = TempArr(1)

                If Not TempArr(0) Is Nothing Then .TextMatrix(Row_, 7) = Trim(TempArr(0))

                ' Field 4 is read as "label:value", and only the trimmed text after the first
                ' colon is kept.
                If Not TempArr(4) Is Nothing Then .TextMatrix(Row_, 9) = TempArr(4).Split(CChar(":"))(1).Trim

            End If
        End With

' A string with fewer than five fields raises here, leaving whatever columns were already written.
err:
    End Sub

    ''' <summary>
    ''' Runs the Z_Report entry for mduRS.ReportId_ through frmMain's Report1, filtering its view
    ''' with WhereClause_. If no entry exists, nothing is shown.
    ''' </summary>
    Public Sub ShowReport(ByRef WhereClause_ As String)

        Dim rsRep As DataTable

        Me.Cursor = Cursors.WaitCursor

        rsRep = SQLLib.SelectX("Select * from Z_Report Where ReportId = " & mduRS.ReportId_)

        If rsRep.Rows.Count > 0 Then

            If IsDBNull(rsRep.Rows(0).Item("Path")) Or IsDBNull(rsRep.Rows(0).Item("FileName")) Then
                MsgBox("مشخصات گزارش شماره:" & mduRS.ReportId_ & "به درستي تكميل نشده است ")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If


            With CType(Application.OpenForms("frmMain"), frmMain)

                .Report1.WindowShowPrintSetupBtn = True

                ' The last two characters of RepPath are cut off before the report's Path and
                ' FileName are appended.
                .Report1.ReportFileName = "" & Strings.Left(Trim(Pub1.objConnect.RepPath), Len(Trim(Pub1.objConnect.RepPath)) - 2) & Trim(rsRep.Rows(0).Item("Path")) & Trim(rsRep.Rows(0).Item("FileName")) & ""
                .Report1.Connect = Pub1.objConnect.RepCon
                .Report1.SQLQuery = " SELECT * FROM " & Trim(rsRep.Rows(0).Item("viewName")) & " WHERE " & Trim(WhereClause_)
                .Report1.Action = 1

            End With
        End If

        rsRep.Dispose()
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Creates dbo._RDBased only if no user table has that name, so repeated calls do not fail.
    ''' Each row links a parent document to a child document by id, year, type, inventory code and
    ''' number.
    ''' </summary>
    Public Function createTempTable(ByRef ErrLevel_ As Short, ByVal Owntrans As IDbTransaction) As Boolean
        On Error GoTo Err
        createTempTable = False

        Dim ExecStr_ As String
        ExecStr_ = " If  Not Exists ( select * from dbo.sysobjects where id = object_id(N'[dbo].[_RDBased]')  and OBJECTPROPERTY(id, N'IsUserTable') = 1 )"
        ExecStr_ = ExecStr_ & " Create  Table   dbo._RDBased ("
        ExecStr_ = ExecStr_ & "  ParrentIdRD  BigInt ,   ParrentFinancYear Char(4) ,     ParrentRDType  int ,    ParrentInvCode  int , ParrentRDNo BigInt ,"
        ExecStr_ = ExecStr_ & " ChildIdRD  BigInt ,     ChildFinancYear Char(4) ,   ChildRDType  int ,  ChildInvCode  int   , ChildRDNo BigInt )"

        ' An ExecuteX result below -1 counts as failure, and the Return True keeps success from
        ' reaching the error push.
        If SQLLib.ExecuteX(ExecStr_, False, 200, False, True, 0, Owntrans) < -1 Then
            GoTo Err
        Else
            Return True
        End If
Err:
        SQLLib.PushErr("عدم امكان ذخيره سازي شماره رسيد تحويلهاي خودكار ", ErrLevel_)

    End Function
    ''' <summary>
    ''' Adds a G_GoodBatch row for each grid row with a good code and a non-zero batch that is not
    ''' yet recorded for its year.
    ''' </summary>
    Public Function BatchSave(ByRef ErrLevel_ As Short, ByVal Owntrans As IDbTransaction) As Boolean
        On Error GoTo Err
        BatchSave = False

        Dim ExecStr_ As String
        Dim RS_ As DataTable
        Dim I_ As Integer

        For I_ = 1 To vsfGoodList.Rows - 1
            If vsfGoodList.TextMatrix(I_, 5) <> "" AndAlso Val(vsfGoodList.TextMatrix(I_, 7)) <> 0 Then

                ' Placeholder {0} is the year from column 8 and {1} the good code, matching the
                ' column order in the WHERE clause.
                ExecStr_ = String.Format("SELECT Top 1  BatchNo FROM G_GoodBatch GB WHERE GB.GoodCode ='{1}'  AND GB.FinancYear ='{0}' And BatchNo ={2}", vsfGoodList.TextMatrix(I_, 8).Trim.Replace("'", "''"), vsfGoodList.TextMatrix(I_, 5).Replace("'", "''"), Val(vsfGoodList.TextMatrix(I_, 7)))

                RS_ = SQLLib.SelectX(ExecStr_, Owntrans)
                If RS_.Rows.Count = 0 Then

                    ' Exec Your Insertion Command 
                    ExecStr_ = "insert into  G_GoodBatch(FinancYear , GoodCode , BatchNo , batchDsc ,  Description , ExpireDate ,  strExpireDate , ExpireType ) "
                    ' New batches get empty descriptions, today's date as ExpireDate and
                    ' strExpireDate, and ExpireType 0.
                    ExecStr_ = ExecStr_ & String.Format("Values ('{0}','{1}',{2},'{3}','{4}',{5},'{6}',{7})", vsfGoodList.TextMatrix(I_, 8).Trim.Replace("'", "''"), vsfGoodList.TextMatrix(I_, 5).Trim.Replace("'", "''"), Val(vsfGoodList.TextMatrix(I_, 7)), "", "", curDateN, curDate, 0)
                    If SQLLib.ExecuteX(ExecStr_, False, 200, False, True, 0, Owntrans) < -1 Then
                        ' The first failure stops the loop and returns False. Inserts already made
                        ' stay in Owntrans for the caller to commit or roll back.
                        GoTo Err
                    End If
                End If
            End If
        Next
        Return True
Err:
        SQLLib.PushErr("عدم امكان ذخيره سازي شماره بچ های  خودكار ", ErrLevel_)
    End Function


    ''' <summary>
    ''' Drops _RDBased unconditionally, so it belongs after createTempTable in the same transaction.
    ''' It fails, pushing the same message, when the table is absent.
    ''' </summary>
    Public Function DropTempTable(ByRef ErrLevel_ As Short, ByVal OwnTrans As IDbTransaction) As Boolean
        On Error GoTo Err
        DropTempTable = False

        Dim ExecStr_ As String
        ExecStr_ = " Drop Table   dbo._RDBased "

        If SQLLib.ExecuteX(ExecStr_, False, 200, False, True, 0, OwnTrans) < -1 Then
            GoTo Err
        Else
            Return True
        End If
Err:
        SQLLib.PushErr("عدم امكان ذخيره سازي شماره رسيد تحويلهاي خودكار ", ErrLevel_)

    End Function

#End Region


End Class
