Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Wraps the remote data service as a SOAP client, exposing each operation as a blocking call
''' plus a Begin/End pair that sends the same request asynchronously. The constructor fixes the
''' endpoint once: it reads the first line of a text file beside the application, ensures it
''' ends with a slash and appends the service page path, and every later call goes to that Url.
''' Synchronous methods pass their arguments as an ordered object array to the inherited Invoke
''' and return the first result element as a string. Each Begin method hands back an
''' IAsyncResult that must be given to the matching End method to get that string.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="RensaraServiceSoap", [Namespace]:="http://tempuri.org/RensaraWebService/RensaraService")>  _
Public Class RensaraService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    Public Sub New()
        MyBase.New
        
        Dim strLastChar As String
        ' Default base address, kept when the settings file does not exist.
        Dim strURL As String = "http://localhost/"
        Dim strPath As String
        Dim objSReader As IO.StreamReader

        strPath = AppDomain.CurrentDomain.BaseDirectory() & "northwind.txt"
        ' Replace changes every "\bin\" in the path, case-sensitively, so an application
        ' running from a bin folder reads the file from the parent folder; for example
        ' "C:\app\bin\northwind.txt" becomes "C:\app\northwind.txt".
        strPath = strPath.Replace("\bin\", "\")
        If System.IO.File.Exists(strPath) Then
            objSReader = New IO.StreamReader(strPath)
            ' Only the first line of the file is used; any further lines are ignored. An empty
            ' file has no first line, and is read as a blank one.
            strURL = objSReader.ReadLine()
            objSReader.Close()
            If strURL Is Nothing Then strURL = ""
            strURL = strURL.Trim()
            If strURL.Length > 0 Then
                strLastChar = strURL.Substring(strURL.Length - 1)
                If strLastChar <> "/" Then
                    strURL = strURL & "/"
                End If
            Else
                ' A file whose first line is blank after trimming, or that is empty, falls back
                ' to the same default as a missing file.
                strURL = "http://localhost/"
            End If
        End If
        
        Me.Url = strURL & "rensarawebservice/rensaraservice.asmx"
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RensaraWebService/RensaraService/GetWSData", RequestNamespace:="http://tempuri.org/RensaraWebService/RensaraService", ResponseNamespace:="http://tempuri.org/RensaraWebService/RensaraService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetWSData(ByVal databasespec As String, ByVal controlsource As String, ByVal fname As String) As String
        ' The array order must match the parameter order of the remote operation, because the
        ' framework maps the values to the operation's parameters by position; results(0)
        ' holds the operation's return value.
        Dim results() As Object = Me.Invoke("GetWSData", New Object() {databasespec, controlsource, fname})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginGetWSData(ByVal databasespec As String, ByVal controlsource As String, ByVal fname As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Returns at once; the callback, if given, runs when the reply arrives, and asyncState
        ' is handed back unchanged through the IAsyncResult.
        Return Me.BeginInvoke("GetWSData", New Object() {databasespec, controlsource, fname}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetWSData(ByVal asyncResult As System.IAsyncResult) As String
        ' Blocks until the request started by BeginGetWSData completes, and raises any error
        ' the call produced.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RensaraWebService/RensaraService/GetWSSchema", RequestNamespace:="http://tempuri.org/RensaraWebService/RensaraService", ResponseNamespace:="http://tempuri.org/RensaraWebService/RensaraService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetWSSchema(ByVal databasespec As String, ByVal controlsource As String, ByVal fname As String) As String
        ' Same three arguments as GetWSData, but the request names the schema operation, so
        ' the reply carries the schema rather than the data.
        Dim results() As Object = Me.Invoke("GetWSSchema", New Object() {databasespec, controlsource, fname})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginGetWSSchema(ByVal databasespec As String, ByVal controlsource As String, ByVal fname As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetWSSchema", New Object() {databasespec, controlsource, fname}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetWSSchema(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RensaraWebService/RensaraService/UpdateWSData", RequestNamespace:="http://tempuri.org/RensaraWebService/RensaraService", ResponseNamespace:="http://tempuri.org/RensaraWebService/RensaraService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UpdateWSData(ByVal databasespec As String, ByVal controlsource As String, ByVal fname As String, ByVal Diff As String) As String
        ' Diff is sent as the fourth argument, after the three that identify the data, so its
        ' position must stay last.
        Dim results() As Object = Me.Invoke("UpdateWSData", New Object() {databasespec, controlsource, fname, Diff})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginUpdateWSData(ByVal databasespec As String, ByVal controlsource As String, ByVal fname As String, ByVal Diff As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Argument order must match UpdateWSData exactly, since both build the same request.
        Return Me.BeginInvoke("UpdateWSData", New Object() {databasespec, controlsource, fname, Diff}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndUpdateWSData(ByVal asyncResult As System.IAsyncResult) As String
        ' Must receive the IAsyncResult returned by BeginUpdateWSData to collect the update's
        ' reply.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RensaraWebService/RensaraService/ExecuteNonQueryWSData", RequestNamespace:="http://tempuri.org/RensaraWebService/RensaraService", ResponseNamespace:="http://tempuri.org/RensaraWebService/RensaraService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ExecuteNonQueryWSData(ByVal databasespec As String, ByVal strSQL As String) As String
        ' Only the database and the statement text are sent; strSQL is passed on as given.
        Dim results() As Object = Me.Invoke("ExecuteNonQueryWSData", New Object() {databasespec, strSQL})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginExecuteNonQueryWSData(ByVal databasespec As String, ByVal strSQL As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The statement is sent with the same two values as the blocking call, followed by the
        ' callback and state.
        Return Me.BeginInvoke("ExecuteNonQueryWSData", New Object() {databasespec, strSQL}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndExecuteNonQueryWSData(ByVal asyncResult As System.IAsyncResult) As String
        ' Waits for the statement started by BeginExecuteNonQueryWSData and returns the
        ' service's reply string.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
End Class
