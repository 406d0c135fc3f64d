<%@ WebService Class="stubs.ADirectory" %>
