' Handles clicks on the page's promotional links and image buttons. Each handler logs the click
' through the helper's LogBanner, passing this page's fixed label, a banner label and a user
' number read from session. All but one handler then send the browser to an outside site, so
' logging must come first because Response.Redirect ends the response.
Imports Bridge

Partial Class Promocion_MDP2007_Inscriptosrazumney
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' A new helper is created with each page instance, so one per request.
    ''' </summary>
    Dim obj_Funciones As New cls_Funciones

    Protected Sub lnb_Secotur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnb_Secotur.Click

        ' If the session key is missing, CType turns Nothing into 0, so the click is logged under
        ' user 0.
        obj_Funciones.LogBanner("MDP_Inscriptosrazumney", "Secontur", CType(Session("UsuariosNro"), Long))

        Response.Redirect("http://www.secontur.com/index1.htm")

    End Sub

    Protected Sub lnb_gsancho_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnb_gsancho.Click

        ' This handler only logs, so the click ends in an ordinary postback of this page.
        obj_Funciones.LogBanner("MDP_Inscriptosrazumney", "Laura Medina", CType(Session("UsuariosNro"), Long))

    End Sub

    Protected Sub lnb_Eriba1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnb_Eriba1.Click

        obj_Funciones.LogBanner("MDP_Inscriptosrazumney", "Eriba", CType(Session("UsuarioID"), Long))

        Response.Redirect("http://www.eriba.com.ar/")

    End Sub

    Protected Sub lnb_Eriba2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnb_Eriba2.Click

        obj_Funciones.LogBanner("MDP_Inscriptosrazumney", "Eriba", CType(Session("UsuarioID"), Long))

        Response.Redirect("http://www.eriba.com.ar/")

    End Sub

    Protected Sub lnb_Mygood_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnb_Mygood.Click

        obj_Funciones.LogBanner("MDP_Inscriptosrazumney", "MyGoodBridge", CType(Session("UsuarioID"), Long))

        Response.Redirect("http://www.mygoodbridge.com.ar/")

    End Sub

    ''' <summary>
    ''' Same logging and redirect as the link handler above, but wired to an image button, hence
    ''' ImageClickEventArgs.
    ''' </summary>
    Protected Sub ibu_Mygood_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles ibu_Mygood.Click

        obj_Funciones.LogBanner("MDP_Inscriptosrazumney", "MyGoodBridge", CType(Session("UsuarioID"), Long))

        Response.Redirect("http://www.mygoodbridge.com.ar/")

    End Sub

End Class
