' The program's settings data set: one table, Main, whose single row holds the version, the
' sound location and the registration name and code. Written to and read from WNP.Settings.
Public Class Settings
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Created once in the constructor and returned by Main, so every caller shares the one table
    ''' this data set holds.
    ''' </summary>
    Private tableMain As MainDataTable

    Public Sub New()
        MyBase.New()
        ' The data set name and the table name become the XML root and row elements, as in
        ' <Settings><Main>…</Main></Settings>, so they must match the element names of settings
        ' files written earlier.
        Me.DataSetName = "Settings"
        tableMain = New MainDataTable()
        Me.Tables.Add(tableMain)
    End Sub

    Public ReadOnly Property Main() As MainDataTable
        Get
            Return tableMain
        End Get
    End Property

    Public Class MainDataTable
        Inherits System.Data.DataTable

        Public Sub New()
            MyBase.New("Main")
            ' The column names are also the XML child element names and the keys the row
            ' properties use; all four columns are strings and may be null.
            Me.Columns.Add("Version", GetType(String))
            Me.Columns.Add("SoundLocation", GetType(String))
            Me.Columns.Add("RegName", GetType(String))
            Me.Columns.Add("RegCode", GetType(String))
        End Sub

        Public Function NewMainRow() As MainRow
            ' NewRow builds its row through NewRowFromBuilder below, so this cast holds; the row
            ' stays detached until AddMainRow adds it.
            Return CType(Me.NewRow(), MainRow)
        End Function

        Public Sub AddMainRow(ByVal row As MainRow)
            Me.Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New MainRow(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable which row class to use when it makes typed row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(MainRow)
        End Function
    End Class

    Public Class MainRow
        Inherits System.Data.DataRow

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Version() As String
            Get
                ' A null column holds DBNull, and CType to String rejects that with an
                ' InvalidCastException, so callers check IsVersionNull first; the same holds for
                ' the other three getters.
                Return CType(Me("Version"), String)
            End Get
            Set(ByVal value As String)
                Me("Version") = value
            End Set
        End Property

        Public Property SoundLocation() As String
            Get
                Return CType(Me("SoundLocation"), String)
            End Get
            Set(ByVal value As String)
                Me("SoundLocation") = value
            End Set
        End Property

        Public Property RegName() As String
            Get
                Return CType(Me("RegName"), String)
            End Get
            Set(ByVal value As String)
                Me("RegName") = value
            End Set
        End Property

        Public Property RegCode() As String
            Get
                Return CType(Me("RegCode"), String)
            End Get
            Set(ByVal value As String)
                Me("RegCode") = value
            End Set
        End Property

        ''' <summary>
        ''' Each of these lets a caller find a value missing from the loaded file before reading its
        ''' property.
        ''' </summary>
        Public Function IsVersionNull() As Boolean
            Return Me.IsNull("Version")
        End Function

        Public Function IsSoundLocationNull() As Boolean
            Return Me.IsNull("SoundLocation")
        End Function

        Public Function IsRegNameNull() As Boolean
            Return Me.IsNull("RegName")
        End Function

        Public Function IsRegCodeNull() As Boolean
            Return Me.IsNull("RegCode")
        End Function
    End Class

End Class
