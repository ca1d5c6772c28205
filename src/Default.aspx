<%@ Page Inherits="_Default" %>
<%@ Register TagPrefix="samm" TagName="Grilla" Src="~/samm_controles/Grilla.ascx" %>
<form runat="server"><asp:Label ID="lblTecnico" runat="server" /><samm:Grilla ID="grilla" runat="server" /></form>
