Option Explicit On

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class pharmacystore_pharmacystore_master
        Inherits Global.PharmacyStore_PharmacyStore

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/PharmacyStore/PharmacyStore.master"
            Me.ContentPlaceHolders.Add("masterhead")
            Me.ContentPlaceHolders.Add("doctorcontentplaceholder")
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As System.Web.UI.ScriptManager
            Dim control As New System.Web.UI.ScriptManager()
            Me.ScriptManager1 = control
            control.ID = "ScriptManager1"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolder(ByVal id As String) As System.Web.UI.WebControls.ContentPlaceHolder
            Dim control As New System.Web.UI.WebControls.ContentPlaceHolder()
            control.ID = id
            Dim template As System.Web.UI.ITemplate = CType(Me.ContentTemplates(id), System.Web.UI.ITemplate)
            If template IsNot Nothing Then
                Me.InstantiateInContentPlaceHolder(control, template)
            End If
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
            Dim control As New System.Web.UI.HtmlControls.HtmlForm()
            Me.form1 = control
            control.ID = "form1"
            Dim parser As System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
            parser.AddParsedSubObject(Me.__BuildControlScriptManager1())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        <div>" & vbCrLf & "            "))
            Me.Masterhead = Me.__BuildControlPlaceHolder("Masterhead")
            parser.AddParsedSubObject(Me.Masterhead)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        "))
            Me.DoctorContentPlaceHolder = Me.__BuildControlPlaceHolder("DoctorContentPlaceHolder")
            parser.AddParsedSubObject(Me.DoctorContentPlaceHolder)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As pharmacystore_pharmacystore_master)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & "<html>" & vbCrLf & "<head>" & vbCrLf & "    <title>Pharmacy Store</title>" & vbCrLf & "</head>" & vbCrLf & "<body>" & vbCrLf & "    "))
            parser.AddParsedSubObject(Me.__BuildControlform1())
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
