''' <summary>
''' A selection dialog that lists the rows of code_cata in DataGrid2 and, whenever the current row
''' changes or is clicked, fills DataGrid1 with the code rows whose cataid matches that row's id.
''' The currency manager Bind follows DataGrid2's current row, and each handler reads the id through
''' it into selectValue. OK or a double click closes with DialogResult.OK, leaving selectValue for
''' the caller to read. Cancel closes with Cancel. Buttons 1 and 2 open other forms without waiting
''' for them, and Button3 reloads the category list.
''' </summary>
Public Class dlg_code_select

    ''' <summary>
    ''' Set by Load and Button3; until then any handler reading Current fails, and its catch shows
    ''' the message instead.
    ''' </summary>
    Dim Bind As BindingManagerBase
    Dim dt As DataTable
    ''' <summary>
    ''' Read by the caller after an OK result; it holds the last current category id as text.
    ''' </summary>
    Public selectValue As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            Dim rv As DataRowView = Bind.Current
            ' With no current row, Current throws, so the dialog stays open and shows the message.
            selectValue = rv("id")

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("You did not select any rows!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlg_code_select_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim str_sql As String
        str_sql = "select * from code_cata"
        Dim dt As DataTable = data_all.GetDataTable(str_sql)
        DataGrid2.DataSource = dt
        ' Asking BindingContext for the same DataTable returns the manager DataGrid2 uses, so
        ' Bind.Current tracks the grid's selected row.
        Me.Bind = Me.BindingContext(dt)
    End Sub

    Private Sub DataGrid2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid2.Click
        Try
            Dim rv As DataRowView = Bind.Current
            selectValue = rv("id")

            Dim str_sql As String
            ' The id is appended as text, so an id of 3 gives "select * from code where cataid=3".
            str_sql = "select * from code where cataid=" & selectValue
            Dim dt As DataTable = data_all.GetDataTable(str_sql)
            DataGrid1.DataSource = dt

        Catch ex As Exception
            MessageBox.Show("You did not select any rows!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try


    End Sub

    ''' <summary>
    ''' This fires on keyboard navigation as well as mouse clicks, so DataGrid1 follows the current
    ''' category either way.
    ''' </summary>
    Private Sub DataGrid2_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid2.CurrentCellChanged
        Try
            Dim rv As DataRowView = Bind.Current
            selectValue = rv("id")

            Dim str_sql As String
            str_sql = "select * from code where cataid=" & selectValue
            Dim dt As DataTable = data_all.GetDataTable(str_sql)
            DataGrid1.DataSource = dt

        Catch ex As Exception
            MessageBox.Show("You did not select any rows!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub DataGrid2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid2.DoubleClick
        Try
            Dim rv As DataRowView = Bind.Current
            ' A double click acts as a shortcut for selecting a row and pressing OK.
            selectValue = rv("id")
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("You did not select any rows!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub DataGrid2_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DataGrid2.Navigate

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim code_cata_view As New code_catas
        ' Show does not block, so this dialog stays usable while the other form is open.
        code_cata_view.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim code_view As New codes
        code_view.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim str_sql As String
        str_sql = "select * from code_cata"
        Dim dt As DataTable = data_all.GetDataTable(str_sql)
        DataGrid2.DataSource = dt
        ' A new DataTable gets its own currency manager, so Bind must be fetched again or it would
        ' still point at the old table.
        Me.Bind = Me.BindingContext(dt)
    End Sub
End Class
