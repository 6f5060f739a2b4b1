' Recomputes goods stock for the current financial year by running the imu_spUpdateGoodStock
' stored procedure, either for one inventory picked from a list or with only the year. On load,
' the list is filled from the inventory table. The save handler opens a transaction on MyCn and
' calls calc_. It commits only when calc_ returns True, and otherwise rolls back.
Option Strict Off
Option Explicit On
Imports JMPUB.ModuleMdl
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB.Message
Imports JMPUB.SQLLib

Imports System.Data.SqlClient

Friend Class frmStockMod
    Inherits DevExpress.XtraEditors.XtraForm
    Dim UserAcR As typAccess


    Public MonthCalc As Short
    Dim Wr As DataTable
    Dim first As Boolean

    Private Sub frmStockMod_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
            Dim Data As DataTable

            CntFrm(Me)
            Data = UseX("inventory")
        Inv.DataSource = Data

        CFP(Me)
            ibiFinancYear.Text = objYear.Financyear

    End Sub

    Private Sub Inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Inv.Click

        ' Save is enabled only while a list item is selected; -1 means no selection.
        If Not CDbl(Trim(Inv.SelectedIndex)) = -1 Then
            m_save.Enabled = True
        Else
            m_save.Enabled = False

        End If

    End Sub

    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click

        Me.Close()

    End Sub

    Private Sub m_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_save.Click

        Dim Mes As String

        m_save.Enabled = False


        Cursor.Current = Cursors.WaitCursor
        Dim tr As SqlTransaction

        ' The transaction is started before calc_, so its True or False result decides between
        ' commit and rollback.
        tr = MyCn.BeginTransaction

        If calc_() = True Then
            tr.Commit()
            Mes = "پايان محاسبات"
            Msg(Mes)
        Else
            Mes = "محاسبات انجام نشد"
            Msg(Mes)
            tr.Rollback()
        End If


        m_exit.Focus()
        Cursor.Current = Cursors.Default
    End Sub

    Function calc_() As Boolean

        Debug.Print("imu_spUpdateGoodStock " & Inv.SelectedValue)

        Try

            ' With no selection, only the year is passed; otherwise the selected value is added as
            ' a second quoted argument.
            If Inv.SelectedIndex = -1 Then
                ExecuteX("imu_spUpdateGoodStock '" & Replace(objYear.Financyear, "'", "''") & "'", False, 200, False, True)
            Else
                ' Single quotes are doubled so each value stays inside its SQL string literal.
                ExecuteX("imu_spUpdateGoodStock '" & Replace(objYear.Financyear, "'", "''") & "' ,'" & Replace(Convert.ToString(Inv.SelectedValue), "'", "''") & "'")
            End If

            ' Leaving here keeps calc_ at its default False, so the caller rolls back.
            If SQLLib.SqlError < 0 Then
                Exit Function
            End If

            calc_ = True

        Catch ex As Exception
            MsgError(ex.Message)

        End Try


    End Function
End Class
