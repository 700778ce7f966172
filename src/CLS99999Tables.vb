''' <summary>
''' Typed tables of CLS99999: the crew and car masters and the trips read by FncBinFileToDataTable.
''' Text and number columns default to "" and 0, so a row added with Rows.Add() reads as such
''' until set.
''' </summary>
Public Class CLS99999Table(Of TRow As DataRow)
    Inherits DataTable

    ''' <summary>
    ''' colDefs holds name and type pairs, so its length must be even; an odd length makes colDefs(i
    ''' + 1) fail with an out-of-range error.
    ''' </summary>
    Public Sub New(ByVal ParamArray colDefs() As Object)
        'colDefs: 列名, 型, 列名, 型, ...
        For i As Integer = 0 To colDefs.Length - 1 Step 2
            Dim col As DataColumn = Columns.Add(CStr(colDefs(i)), CType(colDefs(i + 1), Type))
            ' Date columns get no default here, so their value stays DBNull until a row sets it.
            If col.DataType Is GetType(String) Then
                col.DefaultValue = ""
            ElseIf col.DataType IsNot GetType(Date) Then
                ' Convert.ChangeType gives the zero of the column's own type, e.g. 0.0 as Double
                ' for JyoumuinCd, 0D for GeneralMaxSpeed and 0 for SearchEdaNo.
                col.DefaultValue = Convert.ChangeType(0, col.DataType)
            End If
        Next
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As TRow
        Get
            ' The cast holds because NewRowFromBuilder makes every row of this table a TRow; an
            ' index outside 0 to Count - 1 throws from Rows.
            Return CType(Rows(index), TRow)
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            ' Callers loop from 0 To Count - 1, so an empty table runs no pass.
            Return Rows.Count
        End Get
    End Property

    Protected Overrides Function GetRowType() As Type
        Return GetType(TRow)
    End Function

    Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
        ' The DataTable calls this for each new row, from NewRow and from Rows.Add with values
        ' alike; the NonPublic flag is needed because the row classes' constructors taking a
        ' DataRowBuilder are Friend, and each TRow must have one.
        Return CType(Activator.CreateInstance(GetType(TRow), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public, Nothing, New Object() {builder}, Nothing), DataRow)
    End Function
End Class

'乗務員マスタ
Public Class CrewRow
    Inherits DataRow
    Friend Sub New(ByVal builder As DataRowBuilder)
        MyBase.New(builder)
    End Sub
    Public Property JyoumuinCd() As Double
        Get
            ' Each getter reads its column by name, so the name must match the one given to the
            ' table's constructor; the masters are loaded from tab-separated text by Rows.Add,
            ' which converts the text to this Double.
            Return CDbl(Me("JyoumuinCd"))
        End Get
        Set(ByVal value As Double)
            Me("JyoumuinCd") = value
        End Set
    End Property
    Public Property JyoumuinNm() As String
        Get
            Return CStr(Me("JyoumuinNm"))
        End Get
        Set(ByVal value As String)
            Me("JyoumuinNm") = value
        End Set
    End Property
    Public Property JyoumuinNmH() As String
        Get
            Return CStr(Me("JyoumuinNmH"))
        End Get
        Set(ByVal value As String)
            Me("JyoumuinNmH") = value
        End Set
    End Property
    Public Property KanrisyaCd() As String
        Get
            Return CStr(Me("KanrisyaCd"))
        End Get
        Set(ByVal value As String)
            Me("KanrisyaCd") = value
        End Set
    End Property
    Public Property Syozoku() As String
        Get
            Return CStr(Me("Syozoku"))
        End Get
        Set(ByVal value As String)
            Me("Syozoku") = value
        End Set
    End Property
    Public Property Kanrisya() As String
        Get
            Return CStr(Me("Kanrisya"))
        End Get
        Set(ByVal value As String)
            Me("Kanrisya") = value
        End Set
    End Property
End Class

'車両マスタ
Public Class CarRow
    Inherits DataRow
    Friend Sub New(ByVal builder As DataRowBuilder)
        MyBase.New(builder)
    End Sub
    Public Property SyaryoNo() As Double
        Get
            Return CDbl(Me("SyaryoNo"))
        End Get
        Set(ByVal value As Double)
            Me("SyaryoNo") = value
        End Set
    End Property
    Public Property SyaryoNm() As String
        Get
            Return CStr(Me("SyaryoNm"))
        End Get
        Set(ByVal value As String)
            Me("SyaryoNm") = value
        End Set
    End Property
End Class

'運行基本情報（読み込んだ運行記録）
Public Class BasicRow
    Inherits DataRow
    Friend Sub New(ByVal builder As DataRowBuilder)
        MyBase.New(builder)
    End Sub
    ''' <summary>
    ''' BasicRow has no setters: its values come only from the Rows.Add in FncBinFileToDataTable, in
    ''' column order.
    ''' </summary>
    Public ReadOnly Property DriverCode() As Double
        Get
            Return CDbl(Me("DriverCode"))
        End Get
    End Property
    Public ReadOnly Property DriverName() As String
        Get
            Return CStr(Me("DriverName"))
        End Get
    End Property
    Public ReadOnly Property CarCode() As Double
        Get
            Return CDbl(Me("CarCode"))
        End Get
    End Property
    Public ReadOnly Property CarName() As String
        Get
            Return CStr(Me("CarName"))
        End Get
    End Property
    Public ReadOnly Property RecStart() As Date
        Get
            Return CDate(Me("RecStart"))
        End Get
    End Property
    Public ReadOnly Property RecEnd() As Date
        Get
            Return CDate(Me("RecEnd"))
        End Get
    End Property
    Public ReadOnly Property ReadDate() As Date
        Get
            Return CDate(Me("ReadDate"))
        End Get
    End Property
    '走行距離計（0.01 km）
    Public ReadOnly Property RecStartDistance() As Double
        Get
            ' FncBinFileToDataTable stores the card's distance times 10, and FncChangeKyori
            ' divides the end-start difference by 100, so 150000 - 100000 shows as 500.0.
            Return CDbl(Me("RecStartDistance"))
        End Get
    End Property
    Public ReadOnly Property RecEndDistance() As Double
        Get
            Return CDbl(Me("RecEndDistance"))
        End Get
    End Property
    '最高速度（km/h、小数1桁）
    Public ReadOnly Property GeneralMaxSpeed() As Decimal
        Get
            ' Built with scale 1 from the card's integer, so 853 reads as 85.3.
            Return CDec(Me("GeneralMaxSpeed"))
        End Get
    End Property
    Public ReadOnly Property SearchEdaNo() As Integer
        Get
            ' The three digits before the file name's four-character extension, so a name ending
            ' 007 plus its extension gives 7.
            Return CInt(Me("SearchEdaNo"))
        End Get
    End Property
End Class
