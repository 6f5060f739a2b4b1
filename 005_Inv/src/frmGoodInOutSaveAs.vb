' Collects a document kind, subtype and number, then pushes them into the parent goods in/out
' form. The optDlv choice sets varType to 1 or 2 and relabels the two cmbRDType entries. Leaving
' cmbRDType reloads the subtype list, filtered by that type, the parent's inventory, the back flag
' and the base type. Confirming rejects a number already used for that year and inventory, calls
' the parent's outcall, then copies these choices back into the parent.
Imports JMPUB
Imports Microsoft.VisualBasic.Compatibility.VB6.Support

Friend Class frmGoodInOutSaveAs
    Inherits DevExpress.XtraEditors.XtraForm

    Public frmParent As frmGoodInOut
    ''' <summary>
    ''' 1 when optDlv(1) is checked, otherwise 2; starts at 1 on load and is used both as the RdType
    ''' filter and as outcall's type.
    ''' </summary>
    Dim varType As Short


    Private Sub cmbRDType_Leave(eventSender As Object, eventArgs As EventArgs) Handles cmbRDType.Leave
        ' With no entry chosen there is nothing to filter the subtype list by.
        If cmbRDType.SelectedIndex < 0 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim tmpSql As String
        Dim tmpBackFlag As Short

        ' Index 1 selects back flag 1; index 0 keeps the default 0.
        If cmbRDType.SelectedIndex = 1 Then tmpBackFlag = 1

        If optDlv(1).Checked Then
            varType = 1
        Else
            varType = 2
        End If

        ' Base filter: with BaseFlag true and BaseTypeNo 5 this yields "IN ( 5 , 0 )", with
        ' BaseFlag false "IN ( 0 , 0 )". The parent's rsCurRecDlvType must hold at least one row.
        tmpSql = " RdType = " & varType & " AND InvCode = " & frmParent.dcmInvCode.SelectedValue _
        & " AND " & " BackFlag = " & tmpBackFlag _
        & " AND BaseTypeNo IN ( " & IIf(frmParent.rsCurRecDlvType.Rows(0).Item("BaseFlag"), frmParent.rsCurRecDlvType.Rows(0).Item("BaseTypeNo"), 0) & " , 0 ) "

        adcRecDlvTypeSource.DataSource = JMPUB.SQLLib.UseX("GoodRDType_V", tmpSql, Nothing, "", 0, 200, False, 3600)

        dcmTypeNo.Update()
        ' Clears the selection so a subtype from the previous list is not kept.
        dcmTypeNo.SelectedIndex = -1

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Command1_Click(eventSender As Object, eventArgs As EventArgs) Handles Command1.Click

        Dim rsRShow As DataTable
        Dim invCode As Short
        Dim tmp As Short

        Dim tmpSql As String


        ' An empty number skips the duplicate check.
        If txtRDNo.Text <> "" Then


            ' Val turns non-numeric text into 0.
            tmpSql = "RDType = " & varType & " AND FinancYear = " & Val(frmParent.mseFinancYear.Text) & " AND RDNo = " & Val(txtRDNo.Text) & _
                " And InvCode = " & frmParent.dcmInvCode.SelectedValue
            rsRShow = SQLLib.UseX("GoodRecDlvH", tmpSql, Nothing, "", 0, 200, False, 3600)
            If rsRShow.Rows.Count > 0 Then
                MsgBox("اين شماره قبلا ثبت گرديده است.")
                rsRShow.Dispose()
                Exit Sub
            End If
            rsRShow.Dispose()
        End If

        ' Kept and written back after outcall so the parent ends on the same inventory (in the column's own type: Mono's ComboBox matches SelectedValue without converting).
        invCode = frmParent.dcmInvCode.SelectedValue



        frmParent.outcall((1), varType, CShort(cmbRDType.SelectedIndex), "", 0, 0, False, Nothing)
        frmParent.dcmInvCode.SelectedValue = invCode
        ' The parent's Leave handler is called directly so its subtype list is reloaded before
        ' dcmTypeNo.SelectedValue is assigned.
        frmParent.cmbRDType.SelectedIndex = cmbRDType.SelectedIndex
        frmParent.cmbRDType_Leave(Nothing, New EventArgs())
        frmParent.dcmTypeNo.SelectedValue = dcmTypeNo.SelectedValue
        ' An empty subtype selection reaches DcmTypeNoValid as 0.
        frmParent.DcmTypeNoValid(CShort(Val(dcmTypeNo.SelectedValue)))
        frmParent.mseRDNo.Text = txtRDNo.Text
        frmParent.tmpOutCall = 1
        Me.Close()
    End Sub

    Private Sub Command2_Click(eventSender As Object, eventArgs As EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Private Sub frmGoodInOutSaveAs_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        JMPUB.Tools.CFP(Me)
        varType = 1
    End Sub

    Private Sub optDlv_CheckedChanged(eventSender As Object, eventArgs As EventArgs) Handles optDlv.CheckedChanged
        ' CheckedChanged fires for the button losing its check too; only the newly checked one
        ' acts.
        If eventSender.Checked Then
            Dim Index As Short = optDlv.GetIndex(eventSender)

            If optDlv(1).Checked Then
                varType = 1
            Else
                varType = 2
            End If

            ' Relabels in place, so cmbRDType must already hold two items.
            If varType = 2 Then
                SetItemString(cmbRDType, 0, "تحويل از انبار")
                SetItemString(cmbRDType, 1, "برگشت از رسيد")
            Else
                SetItemString(cmbRDType, 0, "رسيد به انبار")
                SetItemString(cmbRDType, 1, "برگشت از تحويل")
            End If
        End If
    End Sub
End Class
