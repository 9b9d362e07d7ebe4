Imports System.Data

Namespace AlroNex
  ''' <summary>
  ''' The typed data set of the user-defined variables, kept as UserProperties.xml beside the
  ''' configuration: one table UserProperty with Name, Type (an OlUserPropertyType), Multiline,
  ''' Caption, Format and CBOValues (the combo values, separated by ";").
  ''' </summary>
  Public Class dsUserProperties
    Inherits DataSet

    ''' <summary>
    ''' Set once in the constructor and never replaced, so it always refers to the one table held in
    ''' Tables.
    ''' </summary>
    Public ReadOnly Property UserProperty As UserPropertyDataTable

    Public Sub New()
      DataSetName = "dsUserProperties"
      UserProperty = New UserPropertyDataTable
      ' The table's name is "UserProperty", so reading UserProperties.xml fills this table from
      ' the elements of that name.
      Tables.Add(UserProperty)
    End Sub

    Public Class UserPropertyDataTable
      Inherits DataTable

      Public Sub New()
        MyBase.New("UserProperty")
        Columns.Add("Name", GetType(String))
        ' Stored as a plain Integer, so any number is accepted, not just defined
        ' OlUserPropertyType values.
        Columns.Add("Type", GetType(Integer))
        Columns.Add("Multiline", GetType(Boolean))
        Columns.Add("Caption", GetType(String))
        Columns.Add("Format", GetType(Integer))
        Columns.Add("CBOValues", GetType(String))
      End Sub

      ''' <summary>
      ''' Every row the table creates, whether through NewRow or while loading, is a
      ''' UserPropertyRow, so casting its rows to that type works; GetRowType below must name the
      ''' same type.
      ''' </summary>
      Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
        Return New UserPropertyRow(builder)
      End Function

      Protected Overrides Function GetRowType() As Type
        Return GetType(UserPropertyRow)
      End Function
    End Class

    ''' <summary>A variable. Reading a column that holds no value throws, as in a typed data set.</summary>
    Public Class UserPropertyRow
      Inherits DataRow

      Friend Sub New(builder As DataRowBuilder)
        MyBase.New(builder)
      End Sub

      ''' <summary>
      ''' Each getter reads through here, so a DBNull column throws a StrongTypingException naming
      ''' the column instead of failing in the CStr, CInt or CBool conversion.
      ''' </summary>
      Private Function Value(column As String) As Object
        If IsNull(column) Then Throw New StrongTypingException($"Die Spalte {column} hat keinen Wert.", Nothing)
        Return Me(column)
      End Function

      Public Property Name As String
        Get
          Return CStr(Value("Name"))
        End Get
        Set(value As String)
          ' The setters write straight into the row, so a change is visible at once in the table
          ' and in any later save of the data set.
          Me("Name") = value
        End Set
      End Property

      Public Property Type As Integer
        Get
          Return CInt(Value("Type"))
        End Get
        Set(value As Integer)
          Me("Type") = value
        End Set
      End Property

      Public Property Multiline As Boolean
        Get
          Return CBool(Value("Multiline"))
        End Get
        Set(value As Boolean)
          Me("Multiline") = value
        End Set
      End Property

      Public Property Caption As String
        Get
          Return CStr(Value("Caption"))
        End Get
        Set(value As String)
          Me("Caption") = value
        End Set
      End Property

      Public Property Format As Integer
        Get
          Return CInt(Value("Format"))
        End Get
        Set(value As Integer)
          Me("Format") = value
        End Set
      End Property

      Public Property CBOValues As String
        Get
          Return CStr(Value("CBOValues"))
        End Get
        Set(value As String)
          Me("CBOValues") = value
        End Set
      End Property

      ''' <summary>
      ''' Only Caption and CBOValues have a null test, so callers can check them before reading the
      ''' getter, which would throw.
      ''' </summary>
      Public Function IsCaptionNull() As Boolean
        Return IsNull("Caption")
      End Function

      Public Function IsCBOValuesNull() As Boolean
        Return IsNull("CBOValues")
      End Function
    End Class
  End Class
End Namespace
