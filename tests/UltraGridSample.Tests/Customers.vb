<Assembly: CollectionBehavior(CollectionBehavior.CollectionPerAssembly)>

''' <summary>The database file and the form as the program uses them, in the tests' own folder.</summary>
Friend Module Customers

    Friend ReadOnly DatabaseFile As String = Path.Combine(Application.StartupPath, "StrataFrameSample.xml")

    ''' <summary>
    ''' Writes a database of one customer per last name, with cust_pk 1, 2, ..., first name First1, First2, ...,
    ''' country "&lt;last name&gt; Land" and postal code "P&lt;last name&gt;".
    ''' </summary>
    Friend Sub WriteDatabase(ByVal ParamArray lastNames As String())
        Dim database = <StrataFrameSample/>
        For i = 0 To lastNames.Length - 1
            database.Add(<Customers>
                             <cust_pk><%= i + 1 %></cust_pk>
                             <cust_Company>Company</cust_Company>
                             <cust_Prefix>Mr.</cust_Prefix>
                             <cust_FirstName>First<%= i + 1 %></cust_FirstName>
                             <cust_MiddleName>Middle</cust_MiddleName>
                             <cust_LastName><%= lastNames(i) %></cust_LastName>
                             <cust_Suffix>Jr.</cust_Suffix>
                             <cust_Address1>1 Street</cust_Address1>
                             <cust_Address2>Floor 1</cust_Address2>
                             <cust_City>City</cust_City>
                             <cust_State>State</cust_State>
                             <cust_Postal>P<%= lastNames(i) %></cust_Postal>
                             <cust_Country><%= lastNames(i) %> Land</cust_Country>
                             <cust_Email>mail@example.com</cust_Email>
                             <cust_PhoneDay>555-0100</cust_PhoneDay>
                             <cust_PhoneDayType>1</cust_PhoneDayType>
                             <cust_PhoneNight>555-0101</cust_PhoneNight>
                             <cust_PhoneNightType>2</cust_PhoneNightType>
                             <cust_Created>2008-01-01T00:00:00</cust_Created>
                             <cust_Version>1</cust_Version>
                         </Customers>)
        Next
        database.Save(DatabaseFile)
    End Sub

    Friend Function StoredCustomers() As IEnumerable(Of XElement)
        Return XElement.Load(DatabaseFile).Elements("Customers")
    End Function

    Friend ReadOnly LayoutsFolder As String = Path.Combine(Application.StartupPath, "Layouts")

    ''' <summary>Shows a new MyForm as the program starts it, by default with no saved grid layout.</summary>
    Friend Function ShowForm(Optional ByVal keepLayouts As Boolean = False) As MyForm
        If Not keepLayouts AndAlso Directory.Exists(LayoutsFolder) Then Directory.Delete(LayoutsFolder, True)
        Dim form As New MyForm()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Clicks a button of the form's maintenance toolstrip.</summary>
    Friend Sub ClickToolStrip(ByVal form As MyForm, ByVal button As String)
        form.MaintenanceFormToolStrip1.Items.Cast(Of ToolStripItem)().Single(Function(i) i.Text = button).PerformClick()
    End Sub

    Friend Function GridValues(ByVal form As MyForm, ByVal column As String) As String()
        Return form.grdCustomers.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(column).Value)).ToArray()
    End Function

End Module
