<%@ Page AutoEventWireup="false" CodeBehind="inscriptosrazumney.aspx.vb" Inherits="Promocion_MDP2007_Inscriptosrazumney" %>
<html>
<head id="Head1" runat="server">
    <title>Inscriptos Razumney</title>
</head>
<body>
    <form id="form1" runat="server">
        <asp:LinkButton ID="lnb_Secotur" runat="server" Text="Secontur" />
        <asp:LinkButton ID="lnb_gsancho" runat="server" Text="Laura Medina" />
        <asp:LinkButton ID="lnb_Eriba1" runat="server" Text="Eriba" />
        <asp:LinkButton ID="lnb_Eriba2" runat="server" Text="Eriba" />
        <asp:ImageButton ID="ibu_Mygood" runat="server" AlternateText="MyGoodBridge" ImageUrl="~/images/mygood.png" />
        <asp:LinkButton ID="lnb_Mygood" runat="server" Text="MyGoodBridge" />
    </form>
</body>
</html>
