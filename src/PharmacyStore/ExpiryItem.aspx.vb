Partial Public Class PharmacyStore_ExpiryItem
    Inherits System.Web.UI.Page

    Protected WithEvents txtSelectedDate As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents Span1 As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtdays As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents Span2 As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents ddltype As System.Web.UI.WebControls.DropDownList
    Protected WithEvents btnShow As System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents Updatepanel1 As System.Web.UI.UpdatePanel
    Protected WithEvents rptClaimResults As System.Web.UI.WebControls.Repeater
    Protected WithEvents DivNoContent As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents UpdatePanel2 As System.Web.UI.UpdatePanel
    Protected WithEvents DivContent As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents Updatepanel3 As System.Web.UI.UpdatePanel

    Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Registers Show as a full postback trigger on every load, so its click posts the whole
        ' page rather than an async partial update, and the results panel can be made visible from
        ' the server.
        ScriptManager.GetCurrent(Me).RegisterPostBackControl(Me.btnShow)
    End Sub

    Private Sub btnShow_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShow.ServerClick
        Dim days As Integer
        ' TryParse rejects an empty box, decimals such as "2.5" and values outside the Integer
        ' range; the message goes into DivContent, the results panel is hidden and no query runs.
        If Not Integer.TryParse(Me.txtdays.Value.Trim(), days) Then
            Me.DivContent.InnerText = "Enter the number of days as a whole number."
            Me.UpdatePanel2.Visible = False
            Exit Sub
        End If
        Dim sql As String
        ' Combined ("C") leaves store and shelf blank and sums per batch across stores, so the
        ' repeater still gets the same columns; for example, a batch with 4 units in one store and
        ' 6 in another at rate 3 comes out as quantity 10 and amount 30.00.
        If Me.ddltype.SelectedValue = "C" Then
            sql = "SELECT '' AS MCC_ALIAS, IT.ITC_DESC, MFC.MFC_DESC, IT.ITC_BATCHNO, TO_CHAR(IT.ITD_EXPDATE, 'DD/MM/YYYY') AS ITD_EXPDATE," & _
                " SUM(IT.ITN_QTY) AS ITN_QTY, IT.ITC_PURTYPE, IT.ITN_PRATE, ROUND(SUM(IT.ITN_QTY * IT.ITN_PRATE), 2) AS AMOUNT, '' AS PSC_DESC" & _
                " FROM IT JOIN MFC ON MFC.MFC_CODE = IT.ITC_MFCCODE WHERE IT.ITD_EXPDATE <= @expiry" & _
                " GROUP BY IT.ITC_DESC, MFC.MFC_DESC, IT.ITC_BATCHNO, IT.ITD_EXPDATE, IT.ITC_PURTYPE, IT.ITN_PRATE" & _
                " ORDER BY IT.ITD_EXPDATE, MFC.MFC_DESC"
        Else
            ' Any value other than "C" lists each stock row, and only "R" limits it to this
            ' installation's store. Store and manufacturer are inner joins, so rows without a
            ' match are dropped, while the shelf is a left join, so a row with no shelf still
            ' shows with a blank shelf.
            sql = "SELECT MCC.MCC_ALIAS, IT.ITC_DESC, MFC.MFC_DESC, IT.ITC_BATCHNO, TO_CHAR(IT.ITD_EXPDATE, 'DD/MM/YYYY') AS ITD_EXPDATE," & _
                " IT.ITN_QTY, IT.ITC_PURTYPE, IT.ITN_PRATE, ROUND(IT.ITN_QTY * IT.ITN_PRATE, 2) AS AMOUNT, PSC.PSC_DESC" & _
                " FROM IT JOIN MCC ON MCC.MCC_CODE = IT.ITC_MCCCODE JOIN MFC ON MFC.MFC_CODE = IT.ITC_MFCCODE" & _
                " LEFT JOIN PSC ON PSC.PSC_CODE = IT.ITC_PSCCODE WHERE IT.ITD_EXPDATE <= @expiry" & _
                If(Me.ddltype.SelectedValue = "R", " AND IT.ITC_MCCCODE = @store", "") & _
                " ORDER BY IT.ITD_EXPDATE, MCC.MCC_ALIAS, MFC.MFC_DESC"
        End If
        Dim items As New DataTable()
        Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("PharmacyStore").ConnectionString)
            Dim command As New NpgsqlCommand(sql, connection)
            ' The cutoff is today plus the days, inclusive, so already expired stock is always
            ' listed, and negative days move the cutoff into the past; for example, 30 lists
            ' everything expiring within the next 30 days.
            command.Parameters.AddWithValue("expiry", NpgsqlTypes.NpgsqlDbType.Date, Date.Today.AddDays(days))
            ' Added for every type, though only the "R" query refers to @store.
            command.Parameters.AddWithValue("store", ConfigurationManager.AppSettings("StoreCode"))
            Dim adapter As New NpgsqlDataAdapter(command)
            ' Fill opens the closed connection itself and closes it again, and the Using block
            ' disposes it.
            adapter.Fill(items)
        End Using
        ' Clears a message left by an earlier invalid entry.
        Me.DivContent.InnerText = ""
        Me.rptClaimResults.DataSource = items
        Me.rptClaimResults.DataBind()
        ' The repeater is still bound to the empty table, so earlier results are replaced.
        Me.DivNoContent.InnerText = If(items.Rows.Count = 0, "No items found.", "")
        ' Shows the panel again after an invalid entry hid it.
        Me.UpdatePanel2.Visible = True
    End Sub

End Class
