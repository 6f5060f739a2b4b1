' Declares the Frmactivasistem class with no members here, importing DevExpress editor and ODBC
' namespaces.
Imports DevExpress.XtraEditors
Imports System.Data.Odbc
Public Class Frmactivasistem

End Class
