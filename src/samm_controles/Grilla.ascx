<%@ Control Inherits="samm_controles.Grilla" %>
<asp:GridView ID="gvGrilla" runat="server" AllowSorting="true" AllowPaging="true" AutoGenerateSelectButton="true" />
