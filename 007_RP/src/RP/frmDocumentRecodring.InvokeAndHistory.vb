' Opens an accounting document in this form by resolving its temporary document number, choosing
' which detail-code grid columns to show, and then calling TempDocNo_Valid. Two button handlers
' open a frmDataView: one for the archived change history of the current document, and one for all
' documents of the current financial year. GetUserAccess builds a SQL predicate that limits
' DetailAccCode2 for non-developer users.
Imports C1.Win.C1FlexGrid.Classic
Imports JMPUB

Namespace RP
Partial Class frmDocumentRecodring
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The form is shown before any data is loaded. When DocType is 0, pDocNo is treated as an
    ''' AlDocNo and looked up to find its TempDocNo; otherwise pDocNo is used directly as the
    ''' TempDocNo.
    ''' </summary>
    Public Sub outcallInvoke(ByVal pFinancYear As String, ByVal pDocNo As Integer, ByVal DocType As Integer, ByVal SRCHArticle As String, ByVal OwnerForm As System.Windows.Forms.Form, Optional ByVal IdRow As Decimal = 0)

        If OwnerForm Is Nothing Then
            Show()
        Else
            Show(OwnerForm)
        End If

        _DocType = DocType

        If DocType = 0 Then
            ' Single quotes in the year are doubled so they stay literal in the SQL; pDocNo is an
            ' Integer, so it is concatenated unquoted.
            Dim sDataView As DataView = New DataView(SQLLib.UseX("A_AccDocuments", " FinancYear = '" & Trim(pFinancYear).Replace("'", "''") & "' AND  AlDocNo = " & pDocNo))
            ' When no document matches, a message is shown and the form closes, so TempDocNo_Valid
            ' is never reached.
            If sDataView.Count = 0 Then
                MsgBox("Error In Find AlDocNo " & pDocNo)
                Me.Close()
                Return
            Else
                TempDocNo.Text = sDataView.Item(0)("TempDocNo")
            End If
            sDataView.Dispose()
            sDataView = Nothing

        Else
            TempDocNo.Text = pDocNo
        End If

        _srchArticle = SRCHArticle

        ' The column lookups are skipped when the text is blank or equals the literal compared
        ' here.
        If Trim(TempDocNo.Text) <> "جديد" And Trim(TempDocNo.Text) <> "" Then

            ' The checks cascade. If any item has DetailAccCode3 > 0, columns 3–5 are shown.
            ' Otherwise, if any has DetailAccCode > 0, column 4 is shown and column 5 hidden.
            ' Otherwise both are hidden. Column 3 is touched only in the first case. Val turns
            ' non-numeric text into 0.
            RSDetailAccCode3 = New DataView(SQLLib.UseX("A_AccDocItems Where FinancYear = '" & Trim(pFinancYear).Replace("'", "''") & "' And  TempDocNo = " & Val(TempDocNo.Text) & " and DetailAccCode3 > 0"))
            If RSDetailAccCode3.Count <> 0 Then
                fgList.ColumnCollection(3).Visible = True
                fgList.ColumnCollection(4).Visible = True
                fgList.ColumnCollection(5).Visible = True
            Else
                RSDetailAccCode = New DataView(SQLLib.UseX("A_AccDocItems Where FinancYear = '" & Trim(pFinancYear).Replace("'", "''") & "' And  TempDocNo = " & Val(TempDocNo.Text) & " and DetailAccCode > 0"))
                If RSDetailAccCode.Count <> 0 Then
                    fgList.ColumnCollection(4).Visible = True
                    fgList.ColumnCollection(5).Visible = False
                Else
                    fgList.ColumnCollection(4).Visible = False
                    fgList.ColumnCollection(5).Visible = False

                End If

            End If

        End If

        ' Runs on every path that reaches here, including blank or literal text where the column
        ' setup was skipped.
        TempDocNo_Valid()


    End Sub


    Private Sub CmdDocChanges_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdDocChanges.Click

        Dim Frm = New frmDataView

        ' colHiden, the SELECT list and cbHead each hold 23 entries in the same order, so a column
        ' change must be made in all three.
        Dim colHiden As String = "RowId,actionDate,userId,UserEdit,hostName,appName,SAction ,AutoFlag,DocStatus,DocStatusName, FinancYear, TempDocNo, AlDocNo, TotaldocNo, StrDocDate, InsertDate, SystemCode, SysDesc,UserCode,UserName, OKUserCode, DocOpCode,DocDesc"
        ' SAction codes Ins/Del/Up are replaced by labels and other values pass through unchanged;
        ' DocStatus values outside 0–2 yield NULL for DocStatusName.
        Dim cmdSqlStm As String = "SELECT 0 as RowId ,dbo.Sdate(actionDate) as actionDate,A.userId,UE.UserName as UserEdit,hostName,appName,case when SAction = 'Ins' then 'ایجاد' when SAction = 'Del' then 'حذف' when SAction = 'Up' then 'اصلاح' else SAction end as SAction ,cast(A.AutoFlag As bit) As AutoFlag,A.DocStatus,Case when A.DocStatus=0 then 'بررسی نشده' when A.DocStatus=1 then 'تایید نشده' when  A.DocStatus=2 then 'تایید شده' end As DocStatusName, a.FinancYear, a.TempDocNo, a.AlDocNo, a.TotaldocNo, a.StrDocDate, a.InsertDate, a.SystemCode, S.SysDesc,a.UserCode, U.UserName, NULL   As OKUserCode, a.DocOpCode, a.DocDesc From Z_ArchA_AccDocuments A LEFT OUTER JOIN dbo.Z_Systems S ON A.SystemCode=S.SysCode LEFT OUTER JOIN dbo.Z_Users UE ON A.userId = UE.userId  LEFT OUTER JOIN dbo.Z_Users U ON A.UserCode = U.UserCode  LEFT OUTER JOIN dbo.BaseDoc BD ON A.DocOpCode = BD.OpCode"
        Dim cmdWhere As String = " Where TempDocNo= " & Val(TempDocNo.Text) & " And FinancYear='" & FinancYear.Text.Replace("'", "''") & "'"
        Dim cbHead As String = "ردیف, تاریخ تغییر,کدکاربر,نام کاربر,کامپیوتر,برنامه,تغییر,خودکار,وضعیت سند,نام وضعیت, سال, سندموقت, سند دایم, سند کل, تاریخ سند,  تاریخ درج, کدسیستم, نام سیستم,کدکاربر,نام کاربر, کاربرتاییدکننده, کدعملیات,شرح سند"
        Frm.OutCall(0, True, False, cmdSqlStm, colHiden, cmdWhere, "actionDate Desc", cbHead, Me, "", "", "")

    End Sub

    Private Sub CmdAllDocsGrid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdAllDocsGrid.Click

        Dim Frm = New frmDataView

        ' The filter uses alias A and restricts rows only by the trimmed financial year.
        Dim cmdWhere As String = "  A.FinancYear = '" & FinancYear.Text.Trim.Replace("'", "''") & "' "
        Frm.OutCall(0, False, True, "", "", cmdWhere, "", "", Me, "", "", "")

    End Sub

    ''' <summary>
    ''' For non-developers, allowed codes are the DetailCode values tied to the InvCodes permitted
    ''' for the current UserTypeCode and SystemCode with AllowFlag = 1. Codes 0 and 1 are always
    ''' added via UNION ALL. For example, with UserTypeCode 3 and SystemCode 5, both filters compare
    ''' against 3 and 5.
    ''' </summary>
    Private Function GetUserAccess() As String
        If Pub1.objConnect.DeveloperFlag = False Then
            GetUserAccess = " DetailAccCode2 In " & _
              " ( SELECT DISTINCT DetailCode from I_LimitInvUserType L   WHERE InvCode IN " & _
              " (select distinct InvCode from I_LimitInvUserType L " & _
              " INNER JOIN dbo.Z_UserType ZU ON L.SysCode = ZU.SysCode And L.UserTypeCode = ZU.UserTypeCode" & _
               " INNER JOIN  dbo.Z_UserSys zus ON L.SysCode = zus.SysCode And L.UserTypeCode = zus.UserTypeCode " & _
              " where L.UserTypeCode =" & Pub1.objConnect.UserTypeCode & " And  L.SysCode  =" & Pub1.objConnect.SystemCode & _
              " And L.AllowFlag = 1 ) " & _
              "    And L.SysCode = " & Pub1.objConnect.SystemCode & " And UserTypeCode =" & Pub1.objConnect.UserTypeCode & " And  AllowFlag = 1 " & _
              "   Union All  select 0 As DetailCode " & _
              " Union All  select 1 As DetailCode    " & _
              " ) "
        Else
            ' Developers get a single space instead of a predicate, so no DetailAccCode2
            ' restriction text is produced.
            GetUserAccess = " "
        End If
    End Function
End Class
End Namespace
