''' <summary>
''' Keeps program-wide state and helpers that describe database tables as DataTables with one row
''' per database column. getAccessInfo reads a Jet database's schema through ClsGetTables into rows
''' of Field, Type, Len, Key and caption, in a table named after the database table. Once that table
''' is in a DataSet, CreateFields adds the per-column form, list and validation settings.
''' compareFields brings tables loaded from older files up to the same column set, and InitSet adds
''' the one-row "DataSet" options table. isHaveKey, FindKey and FindKey1 look for the row marked
''' "PRI", update_maxlen copies Len into maxLen across ds_data, and moveRow reorders rows; tables
''' named "Tables" or "DataSet" are skipped as non-column tables.
''' </summary>
Public Module all

    Public nowTable As String
    ''' <summary>
    ''' lib.ini is looked for in the application's start-up folder, not in the current working
    ''' directory.
    ''' </summary>
    Public iniPath As String = Application.StartupPath & "\lib.ini"
    Public dsfile As String
    ''' <summary>
    ''' Returns True when some row's Key is exactly "PRI". The table needs a Key column, or setting
    ''' Sort throws.
    ''' </summary>
    Public Function isHaveKey(ByVal t As DataTable) As Boolean
        ' A new DataView is built on each call, so sorting it never changes the row order of t
        ' itself or of any grid bound to t.
        Dim view As New DataView(t)
        ' Sorting by Key is what lets Find search that column. Find matches the whole value, so a
        ' Key such as "PRI,UNI" does not count.
        view.Sort = "Key"
        ' Find takes one value per sort column. Sort names only Key, so this single "PRI" is the
        ' whole search key.
        Dim tmp_key As Object = "PRI"
        Dim i As Integer = view.Find(tmp_key)
        ' Find returns -1 on a miss. An empty table always misses, so it gives False, the same as
        ' a table whose Key cells are all empty.
        If i <> -1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns the Field of one PRI row, or "" when there is none. Unlike FindKey, it shows no
    ''' message.
    ''' </summary>
    Public Function FindKey1(ByVal t As DataTable) As String
        ' Starting from the empty string means a table with no PRI row returns "" rather than
        ' Nothing, so callers can compare the result to "" directly.
        Dim key As String = ""
        Dim view As New DataView(t)
        view.Sort = "Key"
        Dim tmp_key As Object = "PRI"
        ' With several PRI rows, Find returns the position of just one of them, so a composite key
        ' yields only one Field here, as in FindKey.
        Dim i As Integer = view.Find(tmp_key)
        If i <> -1 Then
            ' As in FindKey, i is a position in the sorted view and not in t, so the row must be
            ' read through view.Item.
            key = view.Item(i)("Field")

        End If
        ' The same return path serves both the found and not-found cases; callers tell them apart
        ' only by whether the result is empty.
        Return key
    End Function

    ''' <summary>
    ''' Returns a two-slot array: the key field's name and a "1"/"0" flag saying whether that
    ''' field's Type counts as text. Every path fills both slots, including the no-key path, which
    ''' warns the user first. The lookup on the Key column has the same rules as isHaveKey, so the
    ''' table needs Key, Field and Type columns.
    ''' </summary>
    Public Function FindKey(ByVal t As DataTable) As String()
        ' keys(1) declares two slots. Slot 0 holds the key field name and slot 1 the text flag.
        ' Only one PRI row is looked at, so a table with a composite key reports just one of its
        ' key fields.
        Dim keys(1) As String
        Dim view As New DataView(t)
        view.Sort = "Key"
        Dim tmp_key As Object = "PRI"
        Dim i As Integer = view.Find(tmp_key)
        If i <> -1 Then
            ' i is a position in the view sorted by Key, not in t. The row must be read through
            ' view.Item; t.Rows(i) would usually be a different row.
            keys(0) = view.Item(i)("Field")

            ' keys(1) is "1" for a type containing "char", such as "char(50)" or "varchar(20)", or
            ' for exactly "txt". "Text", "integer" and "int" all give "0".
            If view.Item(i)("Type") Like "*char*" Or view.Item(i)("Type") = "txt" Then
                keys(1) = "1"

            Else
                keys(1) = "0"

            End If
        Else
            ' With no PRI row, the user is warned and the array "1","0" is returned, so callers
            ' still receive two filled slots.
            MessageBox.Show("You haven't defined the primary fields.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' From the array alone, a caller cannot tell this fallback from a real key field named
            ' "1" with a non-text type. The warning box shown just before is the only other
            ' signal.
            keys(0) = "1"
            keys(1) = "0"
        End If

        Return keys

    End Function

    ''' <summary>
    ''' Starts as True.
    ''' </summary>
    Public _is_Save As Boolean = True



    ''' <summary>
    ''' Returns a new table whose shape depends on type. "table" gives one "name" column listing the
    ''' user tables. "field" gives Field, Type, Len, Key and caption for each column of tableName.
    ''' Any other value gives a table with no columns. The result is always named tableName, so once
    ''' it is added to a DataSet, CreateFields can find it by that name.
    ''' </summary>
    Public Function getAccessInfo(ByVal database As String, ByVal tableName As String, ByVal type As String) As DataTable
        ' ClsGetTables does all schema reading for this function. Only CnStr is set before its
        ' methods are called, and the same object serves both branches below.
        Dim cls As New ClsGetTables
        ' database is the path of the data file. It is appended to the Jet provider string as it
        ' is.
        cls.CnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + database
        Dim r As DataTable
        Dim i As Integer
        Dim t As New DataTable
        ' The two If blocks are independent. type can equal at most one of the two strings, so at
        ' most one block runs; any other value skips both.
        If type = "table" Then
            Dim f As New DataColumn
            f.ColumnName = "name"
            ' The parameter named type hides the Type name inside this function, because VB names
            ' ignore case. The full System.Type form is therefore needed to reach the class.
            f.DataType = System.Type.GetType("System.String")
            f.DefaultValue = ""
            t.Columns.Add(f)
            ' The result must have a TABLE_NAME column. Only that column is copied, one output row
            ' per input row, and for an empty list the loop never runs and t keeps its single
            ' column with no rows.
            r = cls.GetUserTables

            For i = 0 To r.Rows.Count - 1
                Dim newRow As DataRow = t.NewRow()
                newRow("name") = r.Rows(i).Item("TABLE_NAME")
                t.Rows.Add(newRow)
            Next
        End If

        If type = "field" Then
            ' The schema rows for tableName are fetched before the output columns are built. Of r,
            ' only its rows are used in the loop below.
            r = cls.GetTableColumns(tableName)

            Dim c As New DataColumn
            ' All five output columns are String, so a numeric schema value such as a length of 50
            ' is stored as the text "50".
            c.ColumnName = "Field"
            c.DataType = System.Type.GetType("System.String")
            c.DefaultValue = ""
            t.Columns.Add(c)
            c = New DataColumn
            c.ColumnName = "Type"
            c.DataType = System.Type.GetType("System.String")
            c.DefaultValue = ""
            t.Columns.Add(c)
            c = New DataColumn
            c.ColumnName = "Len"
            c.DataType = System.Type.GetType("System.String")
            c.DefaultValue = ""
            t.Columns.Add(c)
            c = New DataColumn
            c.ColumnName = "Key"
            c.DataType = System.Type.GetType("System.String")
            c.DefaultValue = ""
            t.Columns.Add(c)
            c = New DataColumn
            c.ColumnName = "caption"
            c.DataType = System.Type.GetType("System.String")
            c.DefaultValue = ""
            t.Columns.Add(c)
            r.Select("COLUMN_NAME like '%%'", "ORDINAL_POSITION")

            ' Rows come out in the order r holds them, one output row per schema row. moveRow can
            ' reorder them later.
            For i = 0 To r.Rows.Count - 1
                Dim row As DataRow = t.NewRow()
                ' caption is filled from the column's DESCRIPTION in the schema.
                row("caption") = r.Rows(i).Item("DESCRIPTION")
                row("Field") = r.Rows(i).Item("COLUMN_NAME")
                ' Len takes the character length, the same as the char(n) in Type.
                row("Len") = r.Rows(i).Item("CHARACTER_MAXIMUM_LENGTH")

                ' Every column without a character length is reported as "int", whatever its real
                ' type. As a result, datatypeStr is reached only for columns that have a length.
                If Not IsDBNull(r.Rows(i).Item("CHARACTER_MAXIMUM_LENGTH")) Then
                    ' The IsDBNull test above keeps DBNull out of datatypeStr's Integer parameter.
                    ' For example, DATA_TYPE 130 with length 50 gives Type "char(50)" and Len
                    ' "50", and FindKey then flags such a key as text.
                    row("Type") = datatypeStr(r.Rows(i).Item("DATA_TYPE"), r.Rows(i).Item("CHARACTER_MAXIMUM_LENGTH"))
                Else
                    row("Type") = "int"
                End If

                ' "PRI" is the exact marker that isHaveKey, FindKey1 and FindKey search for.
                ' Non-key columns keep the empty default.
                If cls.IsPrimary_Keys(tableName, r.Rows(i).Item("COLUMN_NAME")) Then
                    row("Key") = "PRI"
                End If
                t.Rows.Add(row)
            Next
        End If
        ' The name is set for both "table" and "field", so even the table list carries tableName.
        t.TableName = tableName
        ' The returned table belongs to no DataSet yet. It has to be added to one before
        ' CreateFields or compareFields can find it by name.
        Return t

    End Function

    ''' <summary>
    ''' Turns a schema type code and a character length into the text stored in the Type column.
    ''' Only code 130 uses the length, and the other listed codes return a fixed name. getAccessInfo
    ''' calls this only for columns that have a character length, so in practice it mostly sees text
    ''' types.
    ''' </summary>
    Public Function datatypeStr(ByVal DATA_TYPE As Integer, ByVal CHARACTER_MAXIMUM_LENGTH As Integer) As String
        ' Maps the numeric DATA_TYPE code to a type name. A code not listed here falls through and
        ' returns Nothing.
        Select Case DATA_TYPE
            Case 130
                ' Code 130 with length 50 gives "char(50)"; with length 0 it gives "Text".
                If CHARACTER_MAXIMUM_LENGTH = 0 Then
                    Return "Text"
                Else
                    ' The & operator turns the Integer into text, so a length of 255 gives
                    ' "char(255)".
                    Return "char(" & CHARACTER_MAXIMUM_LENGTH & ")"
                End If
            ' These codes ignore the length argument. For example, 128 with length 16 still gives
            ' just "BINARY".
            Case 17 : Return "tinyint"
            Case 2 : Return "Smallint"
            Case 3 : Return "integer"
            Case 4 : Return "real"
            Case 5 : Return "float"
            Case 6 : Return "money"
            Case 7 : Return "datetime"
            Case 11 : Return "bit"
            Case 72 : Return "UNIQUEIDENTIFIER"
            Case 131 : Return "DECIMAL"
            Case 128 : Return "BINARY"

        End Select
    End Function

    ''' <summary>
    ''' Replaces each row's maxLen with its Len for every per-column table in ds_data, so the
    ''' CreateFields default of 30 gives way to the column's real length. Every table it visits must
    ''' already have both Len and maxLen, so it belongs after CreateFields or compareFields has run
    ''' on each one.
    ''' </summary>
    Public Sub update_maxlen()
        Dim i As Integer
        Dim k As Integer
        ' Runs over every table of ds_data, one row per column, and rewrites maxLen in place.
        For i = 0 To ds_data.Tables.Count - 1
            ' Tables named "Tables" and "DataSet" are passed over. Every other table in ds_data
            ' must already have Len and maxLen columns, which CreateFields or compareFields add.
            If ds_data.Tables.Item(i).TableName = "Tables" Or ds_data.Tables.Item(i).TableName = "DataSet" Then

            Else
                ' Rows are only rewritten in place, with none added or removed, so the index k
                ' stays valid throughout.
                For k = 0 To ds_data.Tables(i).Rows.Count - 1
                    ' The Len text goes into the Int16 maxLen column, so it must be a whole number
                    ' no larger than 32767. For example, Len "50" sets maxLen to 50, and a blank
                    ' Len sets 0.
                    If ds_data.Tables(i).Rows(k).Item("Len").ToString <> "" Then
                        ' The Len text is converted to Int16 as it is stored. For example, "255"
                        ' becomes 255.
                        ds_data.Tables(i).Rows(k).Item("maxLen") = ds_data.Tables(i).Rows(k).Item("Len")
                    Else
                        ' This branch covers both an empty Len and a DBNull Len, because
                        ' DBNull.ToString gives "". A column that getAccessInfo found without a
                        ' character length is one such case.
                        ds_data.Tables(i).Rows(k).Item("maxLen") = 0
                    End If
                Next
            End If

        Next
    End Sub

    'dt:数据表
    'rowFieldName:要移动的行中某个列的值；
    'flag:上移还是下移，up 表示上移，down表示下移
    'moveRow：整个数据表移动
    Public Sub moveRow(ByVal dt As DataTable, ByVal rowFieldName As String, ByVal flag As String)
        ' Moves a row one place up or down. Any flag other than "up" or "down" leaves the table
        ' unchanged.
        Dim newRow As DataRow = dt.NewRow()
        ' i is declared outside the loop because the moves below use the position it finds. Exit
        ' For leaves i on the first matching row.
        Dim i As Integer
        ' Only the first row whose Field matches is used; a duplicate further down is never moved.
        For i = 0 To dt.Rows.Count - 1
            ' Matching is on Field alone, so each row of dt needs a Field column and the other
            ' columns play no part.
            If dt.Rows.Item(i).Item("Field") = rowFieldName Then
                ' newRow came from dt.NewRow, so it has dt's columns and the ItemArray copy fits
                ' exactly. It stays detached until InsertAt places it.
                newRow.ItemArray = dt.Rows.Item(i).ItemArray
                Exit For
            End If
        Next

        ' The i > 0 test makes "up" on the first row a no-op with no message.
        If flag = "up" AndAlso i > 0 Then
            ' RemoveAt takes the row out of the collection outright rather than marking it
            ' Deleted. The reinserted copy is a new row in the Added state, so the original row's
            ' change tracking is not kept.
            dt.Rows.RemoveAt(i)
            ' The values are copied into a fresh row before removal, because a removed DataRow is
            ' detached from the table. The insert index counts positions after that removal.
            ' Moving B up in A,B,C: i is 1, removal leaves A,C, and inserting at 0 gives B,A,C.
            dt.Rows.InsertAt(newRow, i - 1)
            MsgBox("up ok")
        End If
        ' There is no bound test here. Moving the last row of A,B,C down removes C at 2 and leaves
        ' A,B; InsertAt 3 is past the end, so C is appended, the order stays A,B,C, and the
        ' message still shows.
        If flag = "down" Then
            dt.Rows.RemoveAt(i)
            ' The index again counts positions after removal. Moving B down in A,B,C removes it to
            ' leave A,C, and inserting at 2 gives A,C,B.
            dt.Rows.InsertAt(newRow, i + 1)
            MsgBox("down ok")
        End If

    End Sub

    ''' <summary>
    ''' A single DataSet instance held at module level and shared by every caller of the module.
    ''' </summary>
    Public ds_lib As New DataSet
    Public is_out_cancel As Boolean = False
    Public is_show_Overlapping As Boolean = False


    ''' <summary>
    ''' Adds one table named "DataSet" with a single row of connection and generation options, all
    ''' stored as strings. update_maxlen and compareFields skip tables by this name. Calling this
    ''' twice on the same DataSet throws, because the name is already taken.
    ''' </summary>
    Public Sub InitSet(ByVal ds_tmp As DataSet, ByVal dataBaseType As String, ByVal ip As String, ByVal port As String, ByVal username As String, ByVal password As String, ByVal database As String, ByVal mulLanguage As Boolean, ByVal codeType As String)
        ' The options table is built entirely apart from ds_tmp, which is touched only by the
        ' final Add.
        Dim tmp As New DataTable
        tmp.TableName = "DataSet"
        Dim tmpColumn As New DataColumn
        tmpColumn.ColumnName = "dataType"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = "mysql"
        tmp.Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "ip"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = "127.0.0.1"
        tmp.Columns.Add(tmpColumn)

        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "port"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = "3306"
        tmp.Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "username"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = "root"
        tmp.Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "password"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = "root"
        tmp.Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "database"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = "root"
        tmp.Columns.Add(tmpColumn)

        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "mulLanguage"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = "1"
        tmp.Columns.Add(tmpColumn)

        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "codeType"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = "php"
        tmp.Columns.Add(tmpColumn)
        ' The column defaults apply only to rows added without values. This row sets every column
        ' from the arguments.
        Dim newOption As DataRow = tmp.NewRow()
        ' Each argument is stored exactly as given, with no trimming or checking.
        newOption.Item("dataType") = dataBaseType
        newOption.Item("ip") = ip
        newOption.Item("port") = port
        newOption.Item("username") = username
        newOption.Item("password") = password
        newOption.Item("database") = database
        ' The flag is kept as "1" or "0" text rather than Boolean, like every other column of this
        ' table.
        If mulLanguage Then
            newOption.Item("mulLanguage") = "1"
        Else
            newOption.Item("mulLanguage") = "0"

        End If
        newOption.Item("codeType") = codeType
        ' The row is added before the table joins ds_tmp, so the table already holds exactly one
        ' row once it is visible there.
        tmp.Rows.Add(newOption)


        ' All the work above touched only tmp. If this Add throws because the name is taken,
        ' ds_tmp is left as it was.
        ds_tmp.Tables.Add(tmp)
    End Sub


    ''' <summary>
    ''' Adds the per-column form settings to the table named tableName, which must already be in
    ''' ds_tmp. Apart from caption, each Add throws if the column already exists, so this runs once
    ''' per table. Files saved with fewer columns go through compareFields instead.
    ''' </summary>
    Public Sub CreateFields(ByVal ds_tmp As DataSet, ByVal tableName As String)
        ' Each setting gets a fresh DataColumn, because a column object can belong to only one
        ' table and cannot be added twice.
        Dim tmpColumn As DataColumn
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "EditType"
        tmpColumn.DataType = System.Type.GetType("System.String")
        ' Adding a column to a table that already has rows fills those rows with the column's
        ' default. Each schema row from getAccessInfo therefore starts with EditType "textbox".
        tmpColumn.DefaultValue = "textbox"


        ' The table is looked up by name on every Add. If tableName is not in ds_tmp the lookup
        ' gives Nothing, and this first Add throws before any column is added.
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "FormShow"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        ' Of the Boolean columns added here, only FormShow, js, jsnull, add, edit, view and
        ' dataListShow default to True; every other Boolean starts False.
        tmpColumn.DefaultValue = True


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        ' caption is tested first because getAccessInfo already creates it from the column
        ' description.
        If Not ds_tmp.Tables(tableName).Columns.Contains("caption") Then

            tmpColumn = New DataColumn
            tmpColumn.ColumnName = "caption"
            tmpColumn.DataType = System.Type.GetType("System.String")
            tmpColumn.DefaultValue = ""


            ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        End If
        tmpColumn = New DataColumn
        ' caption1 is always added, even when caption came from getAccessInfo. That is why caption
        ' is the only column here guarded by Contains.
        tmpColumn.ColumnName = "caption1"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "tip"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "multi"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "upload"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "uploadVedio"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        ' This per-field Boolean password column is separate from InitSet's String password, which
        ' lives in the "DataSet" table.
        tmpColumn.ColumnName = "password"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "html"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "htmlEditorMini"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        ' minLen and maxLen are Int16 and both default to 30. update_maxlen later overwrites
        ' maxLen from Len.
        tmpColumn.ColumnName = "minLen"
        tmpColumn.DataType = System.Type.GetType("System.Int16")
        tmpColumn.DefaultValue = 30
        ' minLen keeps its default of 30 unless edited, because update_maxlen writes only maxLen.
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "maxLen"
        tmpColumn.DataType = System.Type.GetType("System.Int16")
        tmpColumn.DefaultValue = 30


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "Mask"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        ' The combox, list and check groups each get the same six empty String settings: Value,
        ' Table, RelationField, tjField, OrderbyField and TitleField. The check group adds
        ' TitleField before tjField, which changes only column order.
        tmpColumn.ColumnName = "comboxValue"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "comboxTable"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "comboxTableRelationField"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "comboxTabletjField"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "comboxTableOrderbyField"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "comboxTableTitleField"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "listValue"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "listTable"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "listTableRelationField"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "listTabletjField"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "listTableOrderbyField"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "listTableTitleField"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        ' optionValue stands alone, with no table or field companions like the three groups around
        ' it.
        tmpColumn.ColumnName = "optionValue"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "checkValue"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "checkTable"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "checkTableRelationField"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "checkTableTitleField"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "checkTabletjField"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "checkTableOrderbyField"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        ' The js flags form one group. js and jsnull are on for every new row, and the six
        ' specific checks after them are off.
        tmpColumn.ColumnName = "js"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = True
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "jsnull"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = True
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "jsEmail"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "jsurl"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "jsprovince"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "jscity"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "jsbank"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "jsIdCardNo"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        ' add, edit and view each pair a Boolean switch with a String Value setting. add and edit
        ' also get a CheckExist flag, and view has none.
        tmpColumn.ColumnName = "add"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = True
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "addValue"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "addCheckExist"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "edit"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = True


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "editValue"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "editCheckExist"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "view"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = True


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "viewValue"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "orderby"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "dataListShow"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = True
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "seekby"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)

        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "ad_seekby"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)

        tmpColumn = New DataColumn
        ' The four String dialog_ columns that follow default to empty whether isDialog is on or
        ' off; nothing here ties them to the flag.
        tmpColumn.ColumnName = "isDialog"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "dialog_form"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "dialog_field"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "dialog_title_field"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)

        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "dialog_table"
        tmpColumn.DataType = System.Type.GetType("System.String")
        tmpColumn.DefaultValue = ""


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)

        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "dg_left_fix"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)

        tmpColumn = New DataColumn
        tmpColumn.ColumnName = "create_sort_code"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False


        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)
        tmpColumn = New DataColumn
        ' is_selected is the last column CreateFields adds, so it has the highest position in a
        ' new table until compareFields appends js_condition.
        tmpColumn.ColumnName = "is_selected"
        tmpColumn.DataType = System.Type.GetType("System.Boolean")
        tmpColumn.DefaultValue = False
        ds_tmp.Tables(tableName).Columns.Add(tmpColumn)

    End Sub

    '为旧版本，用其所生成的*.ini加字段
    Public Sub compareFields(ByVal ds_tmp As DataSet)
        Dim tmpColumn As DataColumn
        Dim i As Integer
        ' Unlike CreateFields, this adds only what each table is missing, so it can run any number
        ' of times on the same DataSet without throwing. Tables are skipped by name alone, so a
        ' table under any other name, such as a getAccessInfo table list, receives every column
        ' below.
        For i = 0 To ds_tmp.Tables.Count - 1
            ' The two non-column tables are left untouched; every other table is treated as one
            ' row per database column.
            If ds_tmp.Tables.Item(i).TableName = "Tables" Or ds_tmp.Tables.Item(i).TableName = "DataSet" Then

            Else
                ' Field, Type, Len and Key are the columns getAccessInfo makes. Restoring them
                ' lets isHaveKey, FindKey and update_maxlen read a file that lacked them.
                If Not ds_tmp.Tables(i).Columns.Contains("Field") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "Field"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    ' Existing rows receive the default, so a file without Field gets "textbox" in
                    ' every row's Field. moveRow then matches on that value.
                    tmpColumn.DefaultValue = "textbox"


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("Type") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "Type"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = "textbox"


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                ' Len defaults to "", so for rows of a file that lacked Len, update_maxlen
                ' afterwards sets maxLen to 0.
                If Not ds_tmp.Tables(i).Columns.Contains("Len") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "Len"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("Key") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "Key"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    ' With Key filled as "textbox", no row equals "PRI". isHaveKey then returns
                    ' False and FindKey warns until some row is marked "PRI".
                    tmpColumn.DefaultValue = "textbox"


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If


                ' Each column's type and default from here on matches CreateFields. A column added
                ' to one list needs the same entry in the other, so that new and upgraded files
                ' agree.
                If Not ds_tmp.Tables(i).Columns.Contains("EditType") Then
                    ' Columns missing from an old file are appended after the ones it already has,
                    ' so an upgraded table's column positions can differ from a new one. Code that
                    ' reads columns by name is not affected.
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "EditType"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = "textbox"


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("FormShow") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "FormShow"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = True


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                ' caption is checked like any other column here. A file missing it gets "" in
                ' every row rather than the description that getAccessInfo would read.
                If Not ds_tmp.Tables(i).Columns.Contains("caption") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "caption"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("caption1") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "caption1"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("tip") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "tip"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If


                If Not ds_tmp.Tables(i).Columns.Contains("multi") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "multi"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("upload") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "upload"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("uploadVedio") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "uploadVedio"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                ' As in CreateFields, this password column is a per-field Boolean, not the String
                ' connection setting in the "DataSet" table.
                If Not ds_tmp.Tables(i).Columns.Contains("password") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "password"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If


                If Not ds_tmp.Tables(i).Columns.Contains("html") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "html"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If



                If Not ds_tmp.Tables(i).Columns.Contains("htmlEditorMini") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "htmlEditorMini"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("minLen") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "minLen"
                    tmpColumn.DataType = System.Type.GetType("System.Int16")
                    tmpColumn.DefaultValue = 30
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                ' The default 30 stays in an upgraded file's rows until update_maxlen runs. minLen
                ' keeps 30 even after that.
                If Not ds_tmp.Tables(i).Columns.Contains("maxLen") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "maxLen"
                    tmpColumn.DataType = System.Type.GetType("System.Int16")
                    tmpColumn.DefaultValue = 30
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("Mask") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "Mask"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("comboxValue") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "comboxValue"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If
                If Not ds_tmp.Tables(i).Columns.Contains("comboxTable") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "comboxTable"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("comboxTableRelationField") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "comboxTableRelationField"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If


                ' Here comboxTableTitleField is added before comboxTabletjField, the reverse of
                ' CreateFields. The two orders differ only in position, not in type or default.
                If Not ds_tmp.Tables(i).Columns.Contains("comboxTableTitleField") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "comboxTableTitleField"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If


                If Not ds_tmp.Tables(i).Columns.Contains("comboxTabletjField") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "comboxTabletjField"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If


                If Not ds_tmp.Tables(i).Columns.Contains("comboxTableOrderbyField") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "comboxTableOrderbyField"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("listValue") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "listValue"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If
                If Not ds_tmp.Tables(i).Columns.Contains("listTable") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "listTable"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("listTableRelationField") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "listTableRelationField"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                ' The list group follows the same order as the combox group above: TitleField
                ' comes before tjField, unlike in CreateFields.
                If Not ds_tmp.Tables(i).Columns.Contains("listTableTitleField") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "listTableTitleField"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("listTabletjField") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "listTabletjField"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("listTableOrderbyField") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "listTableOrderbyField"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("optionValue") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "optionValue"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("checkValue") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "checkValue"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If


                If Not ds_tmp.Tables(i).Columns.Contains("checkTable") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "checkTable"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("checkTableRelationField") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "checkTableRelationField"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If


                ' The check group keeps CreateFields' own order, with TitleField ahead of tjField
                ' and OrderbyField.
                If Not ds_tmp.Tables(i).Columns.Contains("checkTableTitleField") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "checkTableTitleField"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("checkTabletjField") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "checkTabletjField"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("checkTableOrderbyField") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "checkTableOrderbyField"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If


                ' js and jsnull default to True, as in CreateFields, so every row of an upgraded
                ' file gets both switched on.
                If Not ds_tmp.Tables(i).Columns.Contains("js") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "js"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = True
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If



                If Not ds_tmp.Tables(i).Columns.Contains("jsnull") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "jsnull"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = True
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If


                If Not ds_tmp.Tables(i).Columns.Contains("jsEmail") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "jsEmail"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If


                If Not ds_tmp.Tables(i).Columns.Contains("jsurl") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "jsurl"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("jsprovince") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "jsprovince"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If
                If Not ds_tmp.Tables(i).Columns.Contains("jscity") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "jscity"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("jsbank") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "jsbank"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If


                If Not ds_tmp.Tables(i).Columns.Contains("jsIdCardNo") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "jsIdCardNo"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If


                ' add, edit and view default to True, so rows from old files are switched on for
                ' all three.
                If Not ds_tmp.Tables(i).Columns.Contains("add") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "add"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = True
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("addValue") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "addValue"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If
                If Not ds_tmp.Tables(i).Columns.Contains("addCheckExist") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "addCheckExist"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If


                If Not ds_tmp.Tables(i).Columns.Contains("edit") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "edit"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = True


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If
                If Not ds_tmp.Tables(i).Columns.Contains("editValue") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "editValue"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If


                If Not ds_tmp.Tables(i).Columns.Contains("editCheckExist") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "editCheckExist"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If


                If Not ds_tmp.Tables(i).Columns.Contains("view") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "view"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = True


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If
                If Not ds_tmp.Tables(i).Columns.Contains("viewValue") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "viewValue"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If


                ' The remaining flags, from orderby through is_selected, default as in
                ' CreateFields: only dataListShow starts True.
                If Not ds_tmp.Tables(i).Columns.Contains("orderby") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "orderby"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("dataListShow") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "dataListShow"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = True
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If
                If Not ds_tmp.Tables(i).Columns.Contains("seekby") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "seekby"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("ad_seekby") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "ad_seekby"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("isDialog") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "isDialog"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If
                If Not ds_tmp.Tables(i).Columns.Contains("dialog_form") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "dialog_form"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If
                If Not ds_tmp.Tables(i).Columns.Contains("dialog_field") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "dialog_field"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("dialog_title_field") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "dialog_title_field"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("dialog_table") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "dialog_table"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If


                If Not ds_tmp.Tables(i).Columns.Contains("dg_left_fix") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "dg_left_fix"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("create_sort_code") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "create_sort_code"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If

                If Not ds_tmp.Tables(i).Columns.Contains("is_selected") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "is_selected"
                    tmpColumn.DataType = System.Type.GetType("System.Boolean")
                    tmpColumn.DefaultValue = False


                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If
                ' js_condition is added only here and never by CreateFields. A table built by
                ' CreateFields lacks it until this runs.
                If Not ds_tmp.Tables(i).Columns.Contains("js_condition") Then
                    tmpColumn = New DataColumn
                    tmpColumn.ColumnName = "js_condition"
                    tmpColumn.DataType = System.Type.GetType("System.String")
                    tmpColumn.DefaultValue = ""
                    ds_tmp.Tables(i).Columns.Add(tmpColumn)
                End If
            End If

        Next
    End Sub
End Module
