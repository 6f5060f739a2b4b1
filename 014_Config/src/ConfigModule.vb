' Creates, through SQL Server Management Objects over the shared connection, a year-specific
' filegroup, partition function and partition scheme for the current database. The name used for
' all three is the database name followed by the trimmed financial year. Nothing is created when a
' data file with that name already exists.
Imports System.Data.SqlClient
Imports Microsoft.SqlServer.Management.Smo
Imports Microsoft.SqlServer.Management.Common

Module ConfigModule

    Public Const LocalDb_ As String = ""
    Public Const ThisSystem As Short = 21
    Public Const ThisSystemName As String = "سيستم پيكربندي"
    Public Const AlDoc_ As Short = 0
    Public Const TempDoc_ As Short = -1
    Public fvpFinancYear As String
    Public fvpTempDocNo As Integer

    Public fvpArticleDesc As String
    Public TotalDoc As Short

    Public MaxDocDate As Integer
    Public EndDocNo As Short
    Public StartDocNo As Short


    Public Sub GMpartition(ByVal Finacyear As String)


        Dim cntx As ServerConnection = New ServerConnection(JMPUB.Pub1.MyCn)
        Dim Srvr As New Server(cntx)

        Dim db As Database = Srvr.Databases(JMPUB.Pub1.objConnect.DatabaseName)
        Dim fgrp As FileGroup
        Dim PartFunc As PartitionFunction
        Dim PartFunctParam As PartitionFunctionParameter
        Dim PartSch As PartitionScheme

        Dim fg As FileGroup
        Dim df As DataFile

        Dim cname As String

        ' Every data file in every filegroup is checked against the name built below, so running
        ' this twice for the same year ends with the message instead of creating duplicates.
        For Each fg In db.FileGroups
            For Each df In fg.Files
                If df.Name = JMPUB.Pub1.objConnect.DatabaseName & Trim(Finacyear) Then
                    MsgBox("برای این سال پارتیشن ساخته شده", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Next df
        Next fg

        cname = JMPUB.Pub1.objConnect.DatabaseName & Trim(Finacyear)

        ' The filegroup carries the bare combined name, while the function and scheme add the
        ' prefixes "Func" and "Sch" to it.
        fgrp = New FileGroup(db, cname)
        fgrp.Create()

        PartFunc = New PartitionFunction(db, "Func" & cname)
        PartFunctParam = New PartitionFunctionParameter(PartFunc, DataType.Char(5))
        PartFunc.PartitionFunctionParameters.Add(PartFunctParam)
        ' A single boundary value, the trimmed year, splits the char(5) key into two partitions:
        ' values below the year and values from the year upward.
        Dim rng(0) As Object
        rng(0) = Trim(Finacyear)
        PartFunc.RangeValues = rng
        PartFunc.Create()

        PartSch = New PartitionScheme(db, "Sch" & cname)
        PartSch.PartitionFunction = "Func" & cname
        ' Two partitions need two filegroup entries, so the same filegroup is added twice and both
        ' partitions land in it.
        PartSch.FileGroups.Add(cname)
        PartSch.FileGroups.Add(cname)
        PartSch.Create()

    End Sub


End Module
