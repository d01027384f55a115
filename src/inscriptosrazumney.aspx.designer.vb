Option Strict On
Option Explicit On


Partial Public Class Promocion_MDP2007_Inscriptosrazumney

    '''<summary>
    '''Control Head1.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Modificar la declaración del campo movido, del archivo del diseñador, al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead

    '''<summary>
    '''Control lnb_Secotur.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Modificar la declaración del campo movido, del archivo del diseñador, al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents lnb_Secotur As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''Control lnb_gsancho.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Modificar la declaración del campo movido, del archivo del diseñador, al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents lnb_gsancho As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''Control lnb_Eriba1.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Modificar la declaración del campo movido, del archivo del diseñador, al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents lnb_Eriba1 As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''Control lnb_Eriba2.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Modificar la declaración del campo movido, del archivo del diseñador, al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents lnb_Eriba2 As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''Control ibu_Mygood.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Modificar la declaración del campo movido, del archivo del diseñador, al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents ibu_Mygood As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''Control lnb_Mygood.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Modificar la declaración del campo movido, del archivo del diseñador, al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents lnb_Mygood As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''Control form1.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Modificar la declaración del campo movido, del archivo del diseñador, al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    '''<summary>
    '''Se devuelve el objeto de proyecto fuertemente tipado para esta página.
    '''</summary>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''Se devuelve el objeto de aplicación fuertemente tipado para esta aplicación durante la ejecución.
    '''</summary>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property
End Class
