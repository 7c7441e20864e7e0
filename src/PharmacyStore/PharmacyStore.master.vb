Partial Public Class PharmacyStore_PharmacyStore
    Inherits System.Web.UI.MasterPage

    Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm
    ''' <summary>
    ''' The expiry page's ScriptManager.GetCurrent call looks up the script manager of the page
    ''' built on this master.
    ''' </summary>
    Protected WithEvents ScriptManager1 As System.Web.UI.ScriptManager
    Protected WithEvents Masterhead As System.Web.UI.WebControls.ContentPlaceHolder
    Protected WithEvents DoctorContentPlaceHolder As System.Web.UI.WebControls.ContentPlaceHolder

End Class
