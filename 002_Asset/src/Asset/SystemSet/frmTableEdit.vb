' The system-settings screens of the asset main window: each edits the rows of one table in a grid, or runs one job.
Imports System.Data.SqlClient
Imports JMPUB

Namespace Asset.SystemSet
    ' Edits the rows of one table in a grid; Save writes the changes back.
    Public Class frmTableEdit
        Inherits Form
        ''' <summary>
        ''' Protected so derived screens can adjust the grid.
        ''' </summary>
        Protected Grid As New DataGridView
        ''' <summary>
        ''' Kept for Save, which sends the edits back through the same adapter.
        ''' </summary>
        Private Adapter As SqlDataAdapter
        Private Table As New DataTable

        ''' <summary>
        ''' The SqlCommandBuilder derives INSERT, UPDATE and DELETE commands from Sql for the
        ''' adapter. That requires a query over a single table with a primary key or unique column.
        ''' Builder is not used again, but it stays attached to the adapter.
        ''' </summary>
        Protected Sub New(ByVal Caption As String, ByVal Sql As String)
            Me.Text = Caption
            Me.RightToLeft = RightToLeft.Yes
            Me.Size = New Size(640, 420)
            Me.StartPosition = FormStartPosition.CenterParent
            Grid.Dock = DockStyle.Fill
            Dim cmdSave As New Button With {.Text = "ثبت", .Dock = DockStyle.Bottom}
            AddHandler cmdSave.Click, AddressOf Save
            Me.Controls.Add(Grid)
            Me.Controls.Add(cmdSave)
            If Pub1.MyCn.State <> ConnectionState.Open Then Pub1.MyCn.Open()
            Adapter = New SqlDataAdapter(Sql, Pub1.MyCn)
            Dim Builder As New SqlCommandBuilder(Adapter)
            Adapter.Fill(Table)
            Grid.DataSource = Table
        End Sub

        ''' <summary>
        ''' EndEdit commits the cell being edited so that Update sees it. Update sends only the rows
        ''' added, changed or deleted since the fill. Any exception is shown as a message instead of
        ''' closing the screen.
        ''' </summary>
        Private Sub Save(ByVal sender As Object, ByVal e As EventArgs)
            Try
                Grid.EndEdit()
                Adapter.Update(Table)
                Msg("ثبت شد")
            Catch ex As Exception
                Msg(ex.Message)
            End Try
        End Sub
    End Class

    Public Class frmBaseNumber
        Inherits frmTableEdit
        Public Sub New()
            ' Create_Bh reads firstNO from the first row of this table.
            MyBase.New("فرمت پیشفرض شماره پلاک", "SELECT * FROM As_BaseDefaultNO")
        End Sub
    End Class

    Public Class frmDataGridViewSetVisible
        Inherits frmTableEdit
        Public Sub New()
            ' Edits the same rows, in the same order, that GetDataGridViewList reads.
            MyBase.New("انتخاب نمایش ستون", "SELECT * FROM As_DataGridViewList ORDER BY sortno")
        End Sub
    End Class

    Public Class frmUnits
        Inherits frmTableEdit
        Public Sub New()
            MyBase.New("درباره سازمان", "SELECT * FROM As_Unit")
        End Sub
    End Class

    Public Class frmAbout
        Inherits Form
        Public Sub New()
            Me.Text = "درباره سیستم"
            Me.RightToLeft = RightToLeft.Yes
            Me.Size = New Size(360, 160)
            Me.StartPosition = FormStartPosition.CenterParent
            Me.Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                .Text = "سیستم اموال و دارایی ثابت" & vbCrLf & "نسخه " & Application.ProductVersion & vbCrLf & Pub1.objConnect.DatabaseName})
        End Sub
    End Class

    ' Backs the database up to a file on the server, or restores it from one.
    Public Class frmBakDataBase
        Inherits Form
        ''' <summary>
        ''' The path is on the server, because the BACKUP and RESTORE statements run there.
        ''' </summary>
        Private txtPath As New TextBox With {.Dock = DockStyle.Top}
        Public Sub New()
            Me.Text = "پشتیبان و بازگزدان"
            Me.RightToLeft = RightToLeft.Yes
            Me.Size = New Size(420, 140)
            Me.StartPosition = FormStartPosition.CenterParent
            txtPath.Text = Pub1.objConnect.DatabaseName & ".bak"
            Dim cmdBackup As New Button With {.Text = "پشتیبان", .Dock = DockStyle.Bottom}
            Dim cmdRestore As New Button With {.Text = "بازگردان", .Dock = DockStyle.Bottom}
            ' The database name is put into the SQL text in brackets; the path is bound as the
            ' parameter @p.
            AddHandler cmdBackup.Click, Sub() Run("BACKUP DATABASE [" & Pub1.objConnect.DatabaseName & "] TO DISK = @p")
            ' Only a restore asks for confirmation. The batch switches to master because SQL
            ' Server cannot restore the database that the connection is using, and WITH REPLACE
            ' overwrites the existing database.
            AddHandler cmdRestore.Click, Sub() If Msg("بانک اطلاعاتی از فایل بازگردانده شود؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Run("USE master; RESTORE DATABASE [" & Pub1.objConnect.DatabaseName & "] FROM DISK = @p WITH REPLACE")
            Me.Controls.Add(New Label With {.Text = "مسیر فایل روی سرور", .Dock = DockStyle.Top})
            Me.Controls.Add(txtPath)
            Me.Controls.Add(cmdBackup)
            Me.Controls.Add(cmdRestore)
            txtPath.BringToFront()
        End Sub

        Private Sub Run(ByVal Sql As String)
            Try
                If Pub1.MyCn.State <> ConnectionState.Open Then Pub1.MyCn.Open()
                Using C As New SqlCommand(Sql, Pub1.MyCn)
                    ' 3600 seconds, so a long backup or restore is not cut off by the default
                    ' command timeout.
                    C.CommandTimeout = 3600
                    C.Parameters.AddWithValue("@p", txtPath.Text)
                    C.ExecuteNonQuery()
                End Using
                Msg("انجام شد")
            Catch ex As SqlException
                Msg(ex.Message)
            End Try
        End Sub
    End Class

    ' Resets every depreciation: the calculation rows go and each asset's accumulated depreciation and book value start over.
    Public Class frmNewSystem
        Inherits Form
        Public Sub New()
            Me.Text = "ریست کلیه محاسبات"
            Me.RightToLeft = RightToLeft.Yes
            Me.Size = New Size(360, 120)
            Me.StartPosition = FormStartPosition.CenterParent
            Dim cmdReset As New Button With {.Text = "ریست کلیه محاسبات استهلاک", .Dock = DockStyle.Fill}
            AddHandler cmdReset.Click, AddressOf Reset
            Me.Controls.Add(cmdReset)
        End Sub

        Private Sub Reset(ByVal sender As Object, ByVal e As EventArgs)
            If Msg("کلیه محاسبات استهلاک حذف شود؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            ' The DELETE and the UPDATE run as one batch. Every asset's accumulated depreciation
            ' goes to 0 and its book value back to its cost (zcjz = zcyz).
            If SQLLib.ExecuteX("DELETE FROM As_zcCalc UPDATE As_zcMain SET ljzj = 0, zcjz = zcyz") >= 0 Then Msg("انجام شد")
        End Sub
    End Class
End Namespace
