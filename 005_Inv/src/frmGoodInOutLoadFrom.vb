''' <summary>
''' No behavior here; the designer part sets only its title and layout.
''' </summary>
Friend Class frmGoodInOutLoadFrom
    Inherits DevExpress.XtraEditors.XtraForm
End Class
