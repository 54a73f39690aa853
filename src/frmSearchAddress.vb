' Provides a dialog that narrows an address from prefecture to city to town, using lookups against
' a database connection held for the form's lifetime. Choosing a prefecture loads its cities,
' choosing a city loads its postcodes and towns, and confirming a row copies the postcode,
' prefecture, city and town into public properties and closes with DialogResult.OK. The combo
' indexes are used directly as row indexes into the cached prefecture and city tables. The dialog
' can also be placed beside a calling control and dragged with the mouse.
Imports System.Text.RegularExpressions

Public Class frmSearchAddress
    ''' <summary>
    ''' Opened in the Load handler and closed in FormClosed, so every query in this form runs on
    ''' that one connection.
    ''' </summary>
    Private objDBManager As New DBManager
    ''' <summary>
    ''' Rows from the prefecture query; searchCities and searchTows read a row at the prefecture
    ''' combo's SelectedIndex.
    ''' </summary>
    Private dtPrefecutre As DataTable = Nothing
    ''' <summary>
    ''' Rows from the latest city query; searchTows reads a row at the city combo's SelectedIndex
    ''' and takes the city name from column 2.
    ''' </summary>
    Private dtCity As DataTable = Nothing
    Private formMoving As Boolean = False
    Private formMoveStartTopLeft As Point = Point.Empty
    Private formMoveStartMousePoint As Point = Point.Empty
    Private Property DefaultPrefectureSettingName As String = "postcode_search.default_prefecture"
    ''' <summary>
    ''' When set before the form loads, setupForm places the dialog just to the right of this
    ''' control.
    ''' </summary>
    Public Property gButtonControl As Control = Nothing
    ''' <summary>
    ''' Outputs filled only by selectAddress; callers should read them after a DialogResult.OK.
    ''' </summary>
    Public Property gPostCode As String = ""
    Public Property gPrefecture As String = ""
    Public Property gCity As String = ""
    Public Property gTown As String = ""

    ' ********************************************************************************
    ' フォーム処理
    ' ********************************************************************************
    Private Sub frmSearchAddress_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' setupForm queries the database, so the connection must be opened first.
        objDBManager.DBConnect(DBManager.ConType.Last, Nothing, False)
        setupForm()
    End Sub
    Private Sub frmSearchAddress_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        objDBManager.DBClose()
    End Sub

    ' ********************************************************************************
    ' ボタン押下
    ' ********************************************************************************
    Private Sub btnClose1_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub btnReset_Click(sender As System.Object, e As System.EventArgs) Handles btnReset1.Click
        resetForm()
    End Sub
    Private Sub btnSelect_Click(sender As System.Object, e As System.EventArgs) Handles btnSelect1.Click
        selectAddress()
    End Sub

    ' ********************************************************************************
    ' 住所選択
    ' ********************************************************************************
    Private Sub lsvResult_DoubleClick(sender As Object, e As System.EventArgs) Handles lsvResult.DoubleClick
        selectAddress()
    End Sub

    ' ********************************************************************************
    ' 都道府県選択肢が選択された
    ' ********************************************************************************
    Private Sub cmbPrefecture_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbPrefecture.SelectedIndexChanged
        searchCities()
    End Sub

    ' ********************************************************************************
    ' 市区町村選択肢が選択された
    ' ********************************************************************************
    Private Sub cmbCity_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbCity.SelectedIndexChanged
        searchTows()
    End Sub

    ' ********************************************************************************
    ' フォーム内のマウス操作
    ' ********************************************************************************
    Private Sub frame_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        StartFormMovingMode(e)
    End Sub
    Private Sub frame_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        DoFormMoving(e)
    End Sub
    Private Sub frame_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        FinishFormMovingMode()
    End Sub

    ' ********************************************************************************
    ' フォーム初期化
    ' ********************************************************************************
    Private Sub setupForm()
        Try
            btnReset1.Visible = False
            btnSelect1.Enabled = False

            ' The search panel stays disabled until the prefecture query succeeds, so a failed
            ' load leaves it unusable.
            pnlSearch.Enabled = False
            cmbCity.Items.Clear()
            cmbCity.Enabled = False
            lsvResult.Items.Clear()
            lsvResult.Enabled = False

            ' 都道府県データ
            Dim query As String = "select nm from t_prefecture order by id"
            Dim dt As DataTable = Nothing
            If (objDBManager.SelectData(query, dt) < 0) Then
                System.Windows.Forms.MessageBox.Show("住所検索ダイアログ： 検索エラー(000S)", Utilities.SoftwareName)
                Return
            End If
            dtPrefecutre = dt
            pnlSearch.Enabled = True

            cmbPrefecture.Items.Clear()
            For Each raw As DataRow In dt.Rows()
                If (Not raw.IsNull(0)) Then
                    cmbPrefecture.Items.Add(raw.Item(0))
                End If
            Next
            ' Setting SelectedIndex raises SelectedIndexChanged when the index changes, which runs
            ' searchCities for the saved default; FindStringExact returns -1 on no match, leaving
            ' no prefecture selected.
            cmbPrefecture.SelectedIndex = cmbPrefecture.FindStringExact(getSettingString(DefaultPrefectureSettingName))

            ' どのボタンから起動されたかチェックし表示位置と高さを調整
            If (Not gButtonControl Is Nothing AndAlso Not gButtonControl.Parent Is Nothing) Then
                ' The button's Left/Top are relative to its parent, so the parent converts them to
                ' screen coordinates.
                Dim pt As Point = gButtonControl.Parent.PointToScreen(New Point(gButtonControl.Left, gButtonControl.Top))
                ' Example: a button at screen (500, 300) that is 80 wide puts the form at Left 581
                ' and Top 200.
                Me.Left = pt.X + gButtonControl.Width + 1
                Me.Top = pt.Y - 100

                Dim scrRect As Rectangle = Screen.GetWorkingArea(pt)

                ' First shifts the form up so its bottom fits in the working area of the screen
                ' holding the button.
                If (Me.Bottom > scrRect.Bottom) Then
                    Me.Top = Me.Top - (Me.Bottom - scrRect.Bottom)
                End If
                ' If shifting up pushed the top above the working area, the top is pinned there
                ' instead.
                If (Me.Top < scrRect.Top) Then
                    Me.Top = scrRect.Top
                End If
                ' After pinning, a form taller than the working area is shrunk so its bottom fits.
                If (Me.Bottom > scrRect.Bottom) Then
                    Me.Height = Me.Height - (Me.Bottom - scrRect.Bottom)
                End If
            End If
        Catch ex As Exception
            Console.WriteLine("frmSearchAddress: setupForm (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearchAddress: setupForm (Exception) {0}", ex.StackTrace)
            System.Windows.Forms.MessageBox.Show("住所検索ダイアログ： 初期化エラー(001)", Utilities.SoftwareName)
        End Try
    End Sub

    ' ********************************************************************************
    ' フォームリセット
    ' ********************************************************************************
    Private Sub resetForm()
        Try
            btnSelect1.Enabled = False
            lsvResult.Items.Clear()
            lsvResult.Enabled = False
            ' Clearing the city selection fires searchTows, which returns early because the index
            ' is -1.
            cmbCity.SelectedIndex = -1
            ' Reselects the default prefecture; searchCities reruns only if this changes the
            ' index.
            cmbPrefecture.SelectedIndex = cmbPrefecture.FindStringExact(getSettingString(DefaultPrefectureSettingName))
        Catch ex As Exception
            Console.WriteLine("frmSearchAddress: resetForm (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearchAddress: resetForm (Exception) {0}", ex.StackTrace)
            System.Windows.Forms.MessageBox.Show("住所検索ダイアログ： フォームリセットエラー(001)", Utilities.SoftwareName)
        End Try
    End Sub

    ' ********************************************************************************
    ' フォーム移動処理
    ' ********************************************************************************
    Private Sub DoFormMoving(ByVal e As System.Windows.Forms.MouseEventArgs)
        If (formMoving = True) Then
            ' Moves the form by the cursor's offset from the grab point, so the point under the
            ' cursor stays fixed; a grab at (10, 10) and a move to (15, 12) shifts the form by (5,
            ' 2).
            Me.Location = Me.Location + CType(e.Location - CType(formMoveStartMousePoint, Size), Size)
            formMoveStartTopLeft = Me.Location
        End If
    End Sub
    ''' <summary>
    ''' Records the grab point that DoFormMoving measures later mouse positions against.
    ''' </summary>
    Private Sub StartFormMovingMode(ByVal e As System.Windows.Forms.MouseEventArgs)
        formMoving = True
        formMoveStartTopLeft = Me.Location
        formMoveStartMousePoint = e.Location
    End Sub
    ''' <summary>
    ''' Ends dragging so later MouseMove events no longer move the form.
    ''' </summary>
    Private Sub FinishFormMovingMode()
        formMoving = False
        formMoveStartTopLeft = Point.Empty
        formMoveStartMousePoint = Point.Empty
    End Sub

    ' ********************************************************************************
    ' 市区町村検索
    ' ********************************************************************************
    Private Sub searchCities()
        Try
            ' Guards against no selection or an index past the cached prefecture rows.
            If (cmbPrefecture.SelectedIndex < 0 OrElse dtPrefecutre.Rows.Count <= cmbPrefecture.SelectedIndex) Then
                Return
            End If

            Dim rowPrefecture As DataRow = dtPrefecutre.Rows(cmbPrefecture.SelectedIndex)
            ' Results from the previous city are cleared before the new city list is fetched.
            cmbCity.Enabled = True
            lsvResult.Items.Clear()
            lsvResult.Enabled = False
            ' The panel is disabled while querying and re-enabled only on success.
            pnlSearch.Enabled = False

            ' Quotes are doubled so a prefecture name containing an apostrophe stays inside the
            ' SQL literal; rows are ordered by the first column, organization_code.
            Dim query As String = String.Format("select distinct organization_code, prefecture, city from t_address where prefecture='{0}' order by 1", rowPrefecture.Item(0).ToString().Replace("'", "''"))
            Dim dt As DataTable = Nothing
            If (objDBManager.SelectData(query, dt) < 0) Then
                System.Windows.Forms.MessageBox.Show("住所検索ダイアログ： 検索エラー(000C)", Utilities.SoftwareName)
                Return
            End If
            dtCity = dt
            pnlSearch.Enabled = True

            ' The city combo receives column 2 in the same order as dtCity, which searchTows
            ' relies on to map the combo index back to a row.
            cmbCity.Items.Clear()
            For Each raw As DataRow In dt.Rows()
                If (Not raw.IsNull(2)) Then
                    cmbCity.Items.Add(raw.Item(2))
                End If
            Next
        Catch ex As Exception
            Console.WriteLine("frmSearchAddress: searchCities (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearchAddress: searchCities (Exception) {0}", ex.StackTrace)
            System.Windows.Forms.MessageBox.Show("住所検索ダイアログ： 市区町村検索エラー(001)", Utilities.SoftwareName)
        End Try
    End Sub

    ' ********************************************************************************
    ' 町域検索
    ' ********************************************************************************
    Private Sub searchTows()
        Try
            ' Both combo indexes must point at cached rows before the prefecture and city names
            ' can be read.
            If (cmbPrefecture.SelectedIndex < 0 OrElse dtPrefecutre.Rows.Count <= cmbPrefecture.SelectedIndex) Then
                Return
            End If
            If (cmbCity.SelectedIndex < 0 OrElse dtCity.Rows.Count <= cmbCity.SelectedIndex) Then
                Return
            End If

            Dim rowPrefecture As DataRow = dtPrefecutre.Rows(cmbPrefecture.SelectedIndex)
            Dim rowCity As DataRow = dtCity.Rows(cmbCity.SelectedIndex)
            ' The result list is enabled before the query, and pnlSearch is disabled until the
            ' query succeeds.
            lsvResult.Enabled = True
            pnlSearch.Enabled = False
            ' Both names are quote-escaped the same way as in searchCities; results keep the
            ' table's id order.
            Dim query As String = String.Format("select post_code, town from t_address where prefecture='{0}' and city='{1}' order by id", rowPrefecture.Item(0).ToString().Replace("'", "''"), rowCity.Item(2).ToString().Replace("'", "''"))
            Dim dt As DataTable = Nothing
            If (objDBManager.SelectData(query, dt) < 0) Then
                System.Windows.Forms.MessageBox.Show("住所検索ダイアログ： 検索エラー(000T)", Utilities.SoftwareName)
                Return
            End If
            pnlSearch.Enabled = True
            lsvResult.Items.Clear()
            Dim item As ListViewItem
            Dim str As String
            For Each raw As DataRow In dt.Rows
                ' Rows lacking a postcode or a town are skipped.
                If (Not raw.IsNull(0) AndAlso Not raw.IsNull(1)) Then
                    ' The regex captures the last seven characters as three plus four and inserts
                    ' a hyphen, so "1234567" becomes "123-4567"; strings shorter than seven
                    ' characters are left unchanged.
                    str = Regex.Replace(CStr(raw(0)), "(...)(....)$", "$1-$2")
                    item = New ListViewItem(New String() {str, CStr(raw(1))})
                    lsvResult.Items.Add(item)
                End If
            Next
            ' Select is enabled only when at least one town row was listed.
            btnSelect1.Enabled = (lsvResult.Items.Count > 0)
        Catch ex As Exception
            Console.WriteLine("frmSearchAddress: setupTowns (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearchAddress: setupTowns (Exception) {0}", ex.StackTrace)
            System.Windows.Forms.MessageBox.Show("住所検索ダイアログ： 町域検索エラー(001)", Utilities.SoftwareName)
        End Try
    End Sub

    ' ********************************************************************************
    ' 住所決定
    ' ********************************************************************************
    Public Sub selectAddress()
        Try
            ' Requires a prefecture, a city and a selected result row; otherwise the call does
            ' nothing and the dialog stays open.
            If (cmbPrefecture.SelectedIndex < 0 OrElse cmbCity.SelectedIndex < 0 OrElse lsvResult.SelectedIndices.Count <= 0) Then
                Return
            End If

            ' The postcode is taken from the list text, so it carries the hyphen inserted in
            ' searchTows.
            gPostCode = lsvResult.SelectedItems(0).SubItems(0).Text
            gPrefecture = cmbPrefecture.Text
            gCity = cmbCity.Text
            gTown = lsvResult.SelectedItems(0).SubItems(1).Text
            ' Setting DialogResult before Close lets a ShowDialog caller see OK and then read the
            ' g properties.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Console.WriteLine("frmSearchAddress: selectAddress (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearchAddress: selectAddress (Exception) {0}", ex.StackTrace)
            System.Windows.Forms.MessageBox.Show("住所検索ダイアログ： 住所選択処理エラー(001)", Utilities.SoftwareName)
        End Try
    End Sub

    ' ********************************************************************************
    ' 設定テーブルから指定名称の値を取得
    ' ********************************************************************************
    Private Function getSettingString(ByVal name As String) As String
        Dim dt As DataTable = Nothing
        Dim ret As String = Nothing
        Try
            ' A null name is treated as empty and quotes are doubled; only one val is read, the
            ' greatest when several rows share the name.
            Dim query As String = String.Format("select top 1 val from t_settings where nm='{0}' order by val desc", If(name, "").Replace("'", "''"))
            If (Not objDBManager.SelectData(query, dt) < 0) Then
                ' Returns Nothing when the query fails, no row matches, or val is null, so callers
                ' must accept Nothing.
                If (dt.Rows.Count >= 1 AndAlso Not dt.Rows(0).IsNull("val")) Then
                    ret = CStr(dt.Rows(0).Item("val"))
                End If
            End If
        Catch ex As Exception
            Console.WriteLine("frmSearchAddress: getSettignString (Exception) {0}", ex.Message)
            Console.WriteLine("frmSearchAddress: getSettignString (Exception) {0}", ex.StackTrace)
            System.Windows.Forms.MessageBox.Show("住所検索ダイアログ： 設定値取得エラー(001)", Utilities.SoftwareName)
        End Try
        Return ret
    End Function
End Class
