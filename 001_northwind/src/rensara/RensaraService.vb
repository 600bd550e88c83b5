' Client proxy for a SOAP web service with four operations, each exposed as a blocking call plus a
' Begin/End pair for asynchronous use. The constructor works out the endpoint URL once, from the
' first line of a northwind.txt file or else a localhost default. Every operation packs its
' arguments, in wire order, into an object array for the base protocol's Invoke or BeginInvoke. It
' then returns the first result element cast to String. Each Begin call's IAsyncResult must be
' handed to the matching End call to get that string.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rensara
    
    ''' <summary>
    ''' The binding name and namespace must match the service description, or the SOAP requests will
    ''' not be recognised by the server.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RensaraServiceSoap", [Namespace]:="http://tempuri.org/RensaraWebService/RensaraService")>  _
    Public Class RensaraService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Public Sub New()
            MyBase.New
            Dim urlSetting As String = "http://localhost/"
            ' The setting file is looked up beside the executable's base directory before any bin
            ' segment is removed.
            Dim path As String = System.AppDomain.CurrentDomain.BaseDirectory + "northwind.txt"
            Dim lastChar As String
            ' Turns a path like C:\proj\bin\northwind.txt into C:\proj\northwind.txt. Every
            ' "\bin\" in the path is collapsed, not only the last one.
            path = path.Replace("\bin\", "\")
            If (System.IO.File.Exists(path) = True) Then
                Dim objStream As System.IO.StreamReader = New System.IO.StreamReader(path)
                ' Only the first line is read; ReadLine yields Nothing on an empty file, which the
                ' next steps turn into the default.
                urlSetting = objStream.ReadLine
                objStream.Close()
                If urlSetting Is Nothing Then urlSetting = ""
                urlSetting = urlSetting.Trim
                If (urlSetting.Length > 0) Then
                    lastChar = urlSetting.Substring(urlSetting.Length - 1)
                    If (lastChar <> "/") Then
                        urlSetting = (urlSetting + "/")
                    End If
                Else
                    urlSetting = "http://localhost/"
                End If
            End If
            ' The fixed service path is appended to whichever base was chosen, so the file must
            ' hold only the site root.
            Me.Url = (urlSetting + "rensarawebservice/rensaraservice.asmx")
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RensaraWebService/RensaraService/GetWSData", RequestNamespace:="http://tempuri.org/RensaraWebService/RensaraService", ResponseNamespace:="http://tempuri.org/RensaraWebService/RensaraService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWSData(ByVal databasespec As String, ByVal controlsource As String, ByVal fname As String) As String
            ' Invoke sends the request using the SOAP action from the attribute above. The array
            ' order must match the service's parameter order; results(0) holds the returned
            ' string.
            Dim results() As Object = Me.Invoke("GetWSData", New Object() {databasespec, controlsource, fname})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWSData(ByVal databasespec As String, ByVal controlsource As String, ByVal fname As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once; the callback runs when the response arrives, and asyncState is
            ' passed through untouched for the caller's use.
            Return Me.BeginInvoke("GetWSData", New Object() {databasespec, controlsource, fname}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWSData(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the call started by BeginGetWSData completes and rethrows any error
            ' raised during it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RensaraWebService/RensaraService/GetWSSchema", RequestNamespace:="http://tempuri.org/RensaraWebService/RensaraService", ResponseNamespace:="http://tempuri.org/RensaraWebService/RensaraService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWSSchema(ByVal databasespec As String, ByVal controlsource As String, ByVal fname As String) As String
            ' Same argument list as GetWSData but targets the schema operation, so it needs the
            ' same three values.
            Dim results() As Object = Me.Invoke("GetWSSchema", New Object() {databasespec, controlsource, fname})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWSSchema(ByVal databasespec As String, ByVal controlsource As String, ByVal fname As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must be paired with EndGetWSSchema on the returned IAsyncResult.
            Return Me.BeginInvoke("GetWSSchema", New Object() {databasespec, controlsource, fname}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWSSchema(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the schema string started by BeginGetWSSchema.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RensaraWebService/RensaraService/UpdateWSData", RequestNamespace:="http://tempuri.org/RensaraWebService/RensaraService", ResponseNamespace:="http://tempuri.org/RensaraWebService/RensaraService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateWSData(ByVal databasespec As String, ByVal controlsource As String, ByVal fname As String, ByVal Diff As String) As String
            ' Diff is forwarded as the fourth argument unchanged; its format is whatever the
            ' service expects.
            Dim results() As Object = Me.Invoke("UpdateWSData", New Object() {databasespec, controlsource, fname, Diff})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateWSData(ByVal databasespec As String, ByVal controlsource As String, ByVal fname As String, ByVal Diff As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs with EndUpdateWSData.
            Return Me.BeginInvoke("UpdateWSData", New Object() {databasespec, controlsource, fname, Diff}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateWSData(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the update result started by BeginUpdateWSData.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RensaraWebService/RensaraService/ExecuteNonQueryWSData", RequestNamespace:="http://tempuri.org/RensaraWebService/RensaraService", ResponseNamespace:="http://tempuri.org/RensaraWebService/RensaraService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteNonQueryWSData(ByVal databasespec As String, ByVal strSQL As String) As String
            ' Only two arguments go out here; strSQL is sent to the service as given.
            Dim results() As Object = Me.Invoke("ExecuteNonQueryWSData", New Object() {databasespec, strSQL})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginExecuteNonQueryWSData(ByVal databasespec As String, ByVal strSQL As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs with EndExecuteNonQueryWSData.
            Return Me.BeginInvoke("ExecuteNonQueryWSData", New Object() {databasespec, strSQL}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndExecuteNonQueryWSData(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the result of BeginExecuteNonQueryWSData as a string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
    End Class
    
End Namespace
