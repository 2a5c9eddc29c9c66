<%-- Stand-in for the vendor's registration web service, used for local runs and tests --%>
<%@ WebService Language="VB" Class="RegistrationStub.Registration, RegistrationService" %>
