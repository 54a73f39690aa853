''' <summary>
''' Keeps one shared array of sheet layouts that `LoadSheetSpecs` fills from the `t_sheet_spec`
''' table and `ReadSpecList` fills from a backslash-separated text file. Each loader builds a new
''' list first and swaps the shared array only after every row has converted, so an exception leaves
''' the previous array in place and returns False. `SheetSpec` holds one layout: grid counts, four
''' margins and label size. Its name-only constructor marks placeholder entries with ID -1 and NaN
''' sizes.
''' </summary>
Public Class SheetSpecManager
  Private Shared _specList As SheetSpec() = Nothing

  Public Shared Property SpecList As SheetSpec()
    Get
      ' The setter may store Nothing, so the getter swaps in an empty array and callers can always
      ' iterate the result.
      If SheetSpecManager._specList Is Nothing Then
        SheetSpecManager._specList = New SheetSpec() {}
      End If
      Return SheetSpecManager._specList
    End Get
    Set(value As SheetSpec())
      SheetSpecManager._specList = value
    End Set
  End Property

  Public Shared Function LoadSheetSpecs() As Boolean
    Dim res As Boolean = False
    Dim list As List(Of SheetSpec) = Nothing
    Dim dt As DataTable = Nothing
    Dim db As DBManager = Nothing

    Try
      list = New List(Of SheetSpec)()
      db = New DBManager()
      db.DBConnect(DBManager.ConType.Last, Nothing, False)
      ' Rows come out with presets first, then by maker, type and id. If the query finds no rows,
      ' `_specList` keeps its old contents and the function still returns True.
      If db.SelectData("select * from t_sheet_spec where deleted_flg=0 order by preset desc, maker, type, id", dt) > 0 AndAlso dt IsNot Nothing Then
        For Each dr As DataRow In dt.Rows
          ' Each column is cast directly, so a DBNull or non-numeric value throws and sends
          ' control to the Catch, making the function return False.
          list.Add(New SheetSpec(CInt(dr("id")), CBool(dr("preset")), CStr(dr("maker")), CStr(dr("type")), CInt(dr("count_horizontal")), CInt(dr("count_vertical")), CDbl(dr("margin_left")), CDbl(dr("margin_top")), CDbl(dr("margin_horizontal")), CDbl(dr("margin_vertical")), CDbl(dr("label_width")), CDbl(dr("label_height"))))
        Next dr
        SheetSpecManager._specList = list.ToArray()
      End If
      res = True
    Catch ex As Exception
      Console.WriteLine(ex.StackTrace)
      Console.WriteLine(ex.Message)
    End Try

    Return res
  End Function

  Public Shared Function ReadSpecList(filePath As String) As Boolean
    Dim res As Boolean = False
    Dim lines As String() = Nothing
    Dim isHead As Boolean = True
    Dim items As String() = Nothing
    Dim cnt_v As Integer
    Dim cnt_h As Integer
    Dim maker As String
    Dim name As String
    Dim margin_h As Double
    Dim margin_v As Double
    Dim lw As Double
    Dim lh As Double
    Dim mtop As Double
    Dim mleft As Double
    Dim list As List(Of SheetSpec) = Nothing

    Try
      list = New List(Of SheetSpec)
      lines = IO.File.ReadAllLines(filePath)
      For Each line As String In lines
        ' The first line of the file is treated as a header and never parsed.
        If isHead Then
          isHead = False
        Else
          items = line.Split("\"c)
          ' Rows with fewer than ten fields, or with an empty maker or name, are skipped without
          ' any error.
          If items.Length < 10 Then
            Continue For
          End If
          If String.IsNullOrEmpty(items(0)) OrElse String.IsNullOrEmpty(items(1)) Then
            Continue For
          End If
          maker = items(0)
          name = items(1)
          ' `CInt` rounds half to even, so a count of "2.5" becomes 2. Unparsable text becomes 0.
          cnt_h = CInt(parseStringAsNumber(items(2)))
          cnt_v = CInt(parseStringAsNumber(items(3)))
          ' The file lists top before left and height before width. The constructor call below
          ' reorders both pairs.
          mtop = parseStringAsNumber(items(4))
          mleft = parseStringAsNumber(items(5))
          margin_h = parseStringAsNumber(items(6))
          margin_v = parseStringAsNumber(items(7))
          lh = parseStringAsNumber(items(8))
          lw = parseStringAsNumber(items(9))
          ' File entries get ID -1, so `ToString` shows only their name even though `Preset` is
          ' True.
          list.Add(New SheetSpec(-1, True, maker, name, cnt_h, cnt_v, mleft, mtop, margin_h, margin_v, lw, lh))
        End If
      Next line
      ' Unlike `LoadSheetSpecs`, this replaces the list even when no row survived, leaving an
      ' empty array.
      SpecList = list.ToArray()
      res = True
    Catch ex As Exception
      Console.WriteLine(ex.StackTrace)
      Console.WriteLine(ex.Message)
    End Try

    Return res
  End Function

  ''' <summary>
  ''' Parses using the current culture's number format; anything that fails to parse yields 0
  ''' instead of throwing.
  ''' </summary>
  Private Shared Function parseStringAsNumber(strval As String) As Double
    Dim i As Double = 0.0

    If Not Double.TryParse(strval, i) Then
      i = 0.0
    End If

    Return i
  End Function

  Public Class SheetSpec
    Public Property ID As Integer
    Public Property Preset As Boolean
    Public Property Maker As String
    Public Property Name As String
    Public Property CountHorizontal As Integer
    Public Property CountVertical As Integer
    Public Property MarginLeft As Double
    Public Property MarginTop As Double
    Public Property MarginHorizontal As Double
    Public Property MarginVertical As Double
    Public Property LabelWidth As Double
    Public Property LabelHeight As Double

    Public Sub New(id As Integer, preset As Boolean, maker As String, name As String, countHorizontal As Integer, countVertical As Integer, marginleft As Double, marginTop As Double, marginHorizontal As Double, marginVertical As Double, labelWidth As Double, labelHeight As Double)
      Me.ID = id
      Me.Preset = preset
      Me.Maker = maker
      Me.Name = name
      Me.CountHorizontal = countHorizontal
      Me.CountVertical = countVertical
      Me.MarginLeft = marginleft
      Me.MarginTop = marginTop
      Me.MarginHorizontal = marginHorizontal
      Me.MarginVertical = marginVertical
      Me.LabelWidth = labelWidth
      Me.LabelHeight = labelHeight
    End Sub

    ''' <summary>
    ''' Builds a placeholder entry whose negative ID makes `ToString` print just the name.
    ''' </summary>
    Public Sub New(name As String)
      Me.ID = -1
      Me.Preset = False
      Me.Maker = Nothing
      Me.Name = name
      Me.CountHorizontal = -1
      Me.CountVertical = -1
      Me.MarginLeft = Double.NaN
      Me.MarginTop = Double.NaN
      Me.MarginHorizontal = Double.NaN
      Me.MarginVertical = Double.NaN
      Me.LabelWidth = Double.NaN
      Me.LabelHeight = Double.NaN
    End Sub

    Public Overrides Function ToString() As String
      If Me.ID < 0 Then
        Return String.Format("{0}", Name)
      Else
        ' For Maker "A", Name "B" and counts 3 and 4 this returns "【A】 B （3×4面）".
        Return String.Format("【{0}】 {1} （{2}×{3}面）", Maker, Name, CountHorizontal, CountVertical)
      End If
    End Function
  End Class
End Class
