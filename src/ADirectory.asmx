<%@ WebService Language="VB" Class="wsmmmonitoreo.ADirectoryService" %>
