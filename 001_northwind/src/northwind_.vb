Imports System.Math
Imports System.IO
Imports rensara = northwind.rensara
Module northwind_


    ''' <summary>
    ''' Passed unchanged to every GetWSData and GetWSSchema call in LoadComboBox, so the data
    ''' service uses it to open the source it queries.
    ''' </summary>
    Public northwindconnstr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=c:\AccessToVB7W_northwind\northwind_data.mdb;Password=;User ID=Admin"
    ''' <summary>
    ''' Holds the WhereCondition from the last DoCmdOpenForm call. It is assigned before the form is
    ''' constructed, so it already holds that condition while the new form is being built, and it
    ''' keeps that value until the next open.
    ''' </summary>
    Public _strwhere As String = ""
    ''' <summary>
    ''' One shared service proxy for the whole program; Main sets its credentials before any form
    ''' runs, so every later call made through it carries them.
    ''' </summary>
    Public svc As rensara.RensaraService = New rensara.RensaraService

    Sub Main()
        ' Credentials are set before Application.Run so that the first service request made by any
        ' form already sends the current Windows user's credentials, with PreAuthenticate sending
        ' them up front instead of after a challenge.
        svc.PreAuthenticate = True
        svc.Credentials = System.Net.CredentialCache.DefaultCredentials
        System.Windows.Forms.Application.Run(New FormMenu)
    End Sub


    ''' <summary>
    ''' Maps a screen name to a new form instance; for any name other than "Products" no case
    ''' matches and the function returns Nothing, which is why DoCmdOpenForm checks Find_Form first.
    ''' </summary>
    Public Function set_Form(ByRef formname As String) As System.Windows.Forms.Form
        Select Case formname
            Case "Products"
                set_Form = New Products()
        End Select
    End Function

    Public Sub DoCmdClose()
        ' Closes whichever form currently has focus in this application; if no form of the
        ' application is active, ActiveForm is Nothing and the call throws.
        System.Windows.Forms.Form.ActiveForm.Close()
    End Sub

    ''' <summary>
    ''' Of all the arguments, only formname and WhereCondition are used, and each call creates and
    ''' shows a new instance, so opening "Products" twice gives two windows.
    ''' </summary>
    Public Sub DoCmdOpenForm(ByRef formname As String, ByRef View As Short, ByRef FilterName As String, ByRef WhereCondition As String, ByRef DataMode As Short, ByRef WindowMode As Short, ByRef OpenArgs As String)
        Dim f As System.Windows.Forms.Form
        Dim a As Boolean

        ' Find_Form must accept the name before set_Form is called, since set_Form returns Nothing
        ' for unknown names and Show would then fail.
        a = Find_Form(formname)
        If a Then
            _strwhere = WhereCondition
            f = set_Form(formname)
            f.Show()
        End If

    End Sub

    ''' <summary>
    ''' Accepts only "Products"; every other name shows a notice and returns False, so the caller
    ''' opens nothing.
    ''' </summary>
    Function Find_Form(ByRef formname As String) As Boolean
        Find_Form = False
        If formname = "Products" Then
            Find_Form = True
        Else
            MsgBox("Under Conversion!")
        End If
    End Function

    Public Sub DoCmdOpenReport(ByRef Reportname As String, Optional ByRef View As Integer = 2, Optional ByRef FilterName As String = "", Optional ByRef WhereCondition As String = "")
    End Sub

    ''' <summary>
    ''' Selects the entry whose integer ID equals v by setting Text to that entry's Name. An empty v
    ''' clears the text, a v with no match leaves the text unchanged, and a non-numeric v throws
    ''' when converted to Integer. Every item must be a clCombointIDName.
    ''' </summary>
    Public Sub SetintListBox(ByVal objlistbox As System.Windows.Forms.ListBox, ByVal v As String)
        Dim oi As clCombointIDName
        Dim i As Short

        If v = "" Then
            objlistbox.Text = ""
        Else
            For i = 0 To objlistbox.Items.Count - 1
                oi = CType(objlistbox.Items.Item(i), clCombointIDName)
                If CType(v, Integer) = oi.ID Then
                    objlistbox.Text = oi.Name
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same as SetintListBox, but IDs are compared as strings, so "7" does not match " 7" or "07".
    ''' </summary>
    Public Sub SetstrListBox(ByVal objlistbox As System.Windows.Forms.ListBox, ByVal v As String)
        Dim oi As clCombostrIDName
        Dim i As Short

        If v = "" Then
            objlistbox.Text = ""
        Else
            For i = 0 To objlistbox.Items.Count - 1
                oi = CType(objlistbox.Items.Item(i), clCombostrIDName)
                If v = oi.ID Then
                    objlistbox.Text = oi.Name
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns one column of the selected text that LoadComboBox built from pipe-joined fields. The
    ''' split keeps at most two parts, so "7|Chai|Beverages" gives "7" for 0 and "Chai|Beverages"
    ''' for 1. A negative ith returns an empty string, and an index past the parts throws.
    ''' </summary>
    Public Function getComboCol(ByVal objComboBox As System.Windows.Forms.ComboBox, ByVal ith As Integer) As String
        Dim v() As String, tstr As String

        v = Split(objComboBox.Text, "|", 2)
        tstr = ""
        If ith > -1 Then tstr = v(ith)

        Return tstr
    End Function

    ''' <summary>
    ''' Combo box version of SetintListBox: an empty v clears the text, an unmatched v leaves it
    ''' unchanged, and a non-numeric v throws.
    ''' </summary>
    Public Sub SetintComboBox(ByVal objcombo As System.Windows.Forms.ComboBox, ByVal v As String)
        Dim oi As clCombointIDName
        Dim i As Short

        If v = "" Then
            objcombo.Text = ""
        Else
            For i = 0 To objcombo.Items.Count - 1
                oi = CType(objcombo.Items.Item(i), clCombointIDName)
                If CType(v, Integer) = oi.ID Then
                    objcombo.Text = oi.Name
                    Exit For
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Combo box version of SetstrListBox, with the IDs compared as exact strings.
    ''' </summary>
    Public Sub SetstrComboBox(ByVal objcombo As System.Windows.Forms.ComboBox, ByVal v As String)
        Dim oi As clCombostrIDName
        Dim i As Short

        If v = "" Then
            objcombo.Text = ""
        Else
            For i = 0 To objcombo.Items.Count - 1
                oi = CType(objcombo.Items.Item(i), clCombostrIDName)
                If v = oi.ID Then
                    objcombo.Text = oi.Name
                    Exit For
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Fills cntrl, which must expose DataSource, ValueMember and DisplayMember, from query rs run
    ''' through the data service. An rstype of "V" does nothing, and any failure shows a message and
    ''' leaves the control as it was.
    ''' </summary>
    Public Sub LoadComboBox(ByVal rstype As String, ByVal rs As String, ByVal cntrl As Object, ByVal fname As String, ByVal ierror As Integer)
        Dim myrow As DataRow
        Dim myds As DataSet
        Dim colCount As Integer
        Dim i As Integer, str As String
        Dim cname As clCombointIDName
        Dim cnamestr As clCombostrIDName
        Dim c As Collection
        c = New Collection

        If rstype = "V" Then
        Else
            Try
                Dim webdata As String, sr2 As StringReader
                webdata = svc.GetWSData(northwindconnstr, rs, fname)
                sr2 = New StringReader(webdata)

                Dim webschema As String, sr As StringReader
                ' The schema is fetched separately and read into the DataSet before the data, so
                ' that columns get their declared types; the type of the first column then decides
                ' which item class is used.
                webschema = svc.GetWSSchema(northwindconnstr, rs, fname)
                sr = New StringReader(webschema)

                myds = New DataSet(fname)
                myds.ReadXmlSchema(sr)
                myds.ReadXml(sr2)
                myds.AcceptChanges()
                colCount = myds.Tables(0).Columns.Count
                ' A string-typed first column produces clCombostrIDName items; any other type
                ' produces clCombointIDName, whose Integer ID requires that column to convert to
                ' Integer.
                If InStr(myds.Tables(0).Columns(0).DataType.ToString, "String") > 0 Then
                    For Each myrow In myds.Tables(0).Rows
                        cnamestr = New clCombostrIDName
                        cnamestr.ID = myrow.Item(0)
                        ' With several columns, Name joins every column, including the ID, with
                        ' "|". A row with the values 7 and Chai becomes "7|Chai", which is the
                        ' layout getComboCol splits.
                        If colCount > 1 Then
                            str = ""
                            For i = 0 To colCount - 1
                                str = str & (myrow.Item(i))
                                If i <> colCount - 1 Then str = str & "|"
                            Next
                        Else
                            str = myrow.Item(0)
                        End If

                        cnamestr.Name = str
                        c.Add(cnamestr)
                    Next
                Else
                    For Each myrow In myds.Tables(0).Rows
                        cname = New clCombointIDName
                        cname.ID = myrow.Item(0)
                        If colCount > 1 Then
                            str = ""
                            For i = 0 To colCount - 1
                                str = str & (myrow.Item(i))
                                If i <> colCount - 1 Then str = str & "|"
                            Next
                        Else
                            str = myrow.Item(0)
                        End If

                        cname.Name = str
                        c.Add(cname)
                    Next
                End If

                ' Binding the collection displays each item's Name and uses its ID as the selected
                ' value, which the Set*ComboBox routines later look up.
                With cntrl
                    .DataSource = c
                    .ValueMember = "ID"
                    .DisplayMember = "Name"
                End With


                myds = Nothing
            Catch ex As Exception
                MessageBox.Show("Problem to load -" & ex.Message)
            End Try
        End If
    End Sub


    Public Sub DoCmdSetWarnings(ByRef yesno As Boolean)
    End Sub

    Public Function Sum(ByVal v As String) As Double
    End Function

    ''' <summary>
    ''' Returns V when Ex is Nothing or DBNull and V is given, and 0 when V is omitted;
    ''' Nz(DBNull.Value, "n/a") gives "n/a" and Nz(DBNull.Value) gives 0. Passing Nothing as V
    ''' behaves like omitting it.
    ''' </summary>
    Public Function Nz(ByVal Ex As Object, Optional ByVal V As Object = Nothing) As Object
        If Not IsNothing(V) Then
            If IsNothing(Ex) OrElse IsDBNull(Ex) Then
                Return V
            End If
        Else
            If IsNothing(Ex) OrElse IsDBNull(Ex) Then
                Return 0
            End If
        End If
        Return Ex
    End Function

    Public Sub DoCmdHourglass(ByRef onoff As Boolean)
    End Sub


    Public Sub DoCmdRename(ByVal NewName As String, ByVal acobj As Integer, ByVal OldName As String)
    End Sub

    Public Sub DoCmdDeleteObject(ByRef acobj As Integer, ByRef objName As String)
    End Sub


    Public Sub DoCmdOpenQuery(ByRef queryname As String)
    End Sub

    Public Sub DoCmdRunSQL(ByRef strsql As String)
    End Sub

    Public Function DLookup(ByRef fname As String, ByRef tname As String, Optional ByRef strwhere As String = "") As Object
    End Function


    Public Function DCount(ByRef fname As String, ByRef tname As String, Optional ByRef strwhere As String = "") As Object
    End Function


    Public Function DMax(ByRef fname As String, ByRef tname As String, Optional ByRef strwhere As String = "") As Object
    End Function


    Public Function DMin(ByRef fname As String, ByRef tname As String, Optional ByRef strwhere As String = "") As Object
    End Function

    Public Function DSum(ByRef fname As String, ByRef tname As String, Optional ByRef strwhere As String = "") As Object
    End Function


    Public Function DValue(ByRef func As String, ByRef fname As String, ByRef tname As String, Optional ByRef strwhere As String = "") As Object
    End Function

    Sub Line_Input(ByVal Filenum As Integer, ByVal Str As String)
    End Sub

    Sub File_Open(ByVal Filename As String, ByVal Fmode As Integer, ByVal Filenum As Integer)
    End Sub

    Public Function IsLoaded(ByVal strFormName As String) As Boolean
        IsLoaded = False
    End Function

    ''' <summary>
    ''' Closes the active form through DoCmdClose and always reports True, even when there was
    ''' nothing to close.
    ''' </summary>
    Public Function CloseForm() As Boolean
        DoCmdClose()
        Return True
    End Function


End Module

''' <summary>
''' Item type for lists keyed by an integer. ToString returns Name, so a control shows the name even
''' when no DisplayMember is set.
''' </summary>
Class clCombointIDName

    Private _id As Integer
    Private _name As String

    Public Sub New()
        _name = ""
        _id = 0
    End Sub

    Property ID() As Integer
        Get
            Return _id
        End Get
        Set(ByVal value As Integer)
            _id = value
        End Set
    End Property
    Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property

    Public Overrides Function ToString() As String
        Return _name
    End Function

End Class

''' <summary>
''' String-keyed counterpart of clCombointIDName, used when the first column of the data service
''' result is text.
''' </summary>
Class clCombostrIDName

    Private _id As String
    Private _name As String

    Public Sub New()
        _name = ""
        _id = ""
    End Sub

    Property ID() As String
        Get
            Return _id
        End Get
        Set(ByVal value As String)
            _id = value
        End Set
    End Property
    Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property

    Public Overrides Function ToString() As String
        Return _name
    End Function

End Class
