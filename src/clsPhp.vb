Imports welvidor.power
Imports welvidor.all


''' <summary>
''' Turns the rows of dt into PHP, HTML and JavaScript source text. Each row describes one column:
''' its name, type, caption and flags for add, edit, list and validation. Every method builds a
''' string by walking dt.Rows in order. The composite builders (createAddCode, createEditCode,
''' createAddEditCode) stitch the fragment builders together in a fixed order. dt and databaseType
''' are shared state and must be set before any call.
''' </summary>
Public Class clsPhp
    ''' <summary>
    ''' Column table driving all generation. Each row is read by column name (Field, Type, Caption,
    ''' EditType, the add/edit/js flags and so on), and TableName becomes the SQL table name in
    ''' every emitted statement. createDataListGL writes into this table's viewValue column. Because
    ''' of that, a later call to createDataList or createDataListNoPages on the same table picks up
    ''' those values.
    ''' </summary>
    Public dt As DataTable
    ''' <summary>
    ''' Compared with = against the exact strings "mysql" and "mssql". "mysql" adds addslashes
    ''' around request values. "mssql" wraps text values in SetTitle on write (createInsert,
    ''' createUpdate) and GetTitle on read (getValueFromTable).
    ''' </summary>
    Public databaseType As String

    ''' <summary>
    ''' Emits PHP that rejects a duplicate value before an insert. For every row flagged
    ''' addCheckExist it counts matching records, and if num is above zero it alerts with the
    ''' caption, goes back one page and exits. The emitted code reads the PHP variables set by
    ''' createRequst, so it must come after that fragment, as in createAddEditCode. With no flagged
    ''' rows only the marker comment is returned.
    ''' </summary>
    Function createCheckExist() As String
        Dim router As String = ""
        Dim i As Int32
        router = "   //生成检查重复代码" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("addCheckExist") = True Then
                ' LCase plus wildcard Like matches anywhere in the type name. So "varchar(50)",
                ' "nchar" and "ntext" all take the quoted branch. Example for Field "name", table
                ' "news": $sql="select count(*) as num from news where name='".$name."'";
                If LCase(dt.Rows(i)("Type")) Like "*text*" Or LCase(dt.Rows(i)("Type")) Like "*char*" Then
                    router = router & "   $sql=""select count(*) as num from " & dt.TableName & " where " & dt.Rows(i)("Field") & "='"".$" & dt.Rows(i)("Field") & ".""'"";" & vbCrLf
                Else
                    ' Non-text types are compared unquoted. The PHP string closes after "=" and
                    ' the variable is appended, e.g. $sql="select count(*) as num from news where
                    ' id=".$id;
                    router = router & "   $sql=""select count(*) as num from " & dt.TableName & " where " & dt.Rows(i)("Field") & "=""" & ".$" & dt.Rows(i)("Field") & ";" & vbCrLf
                End If
                router = router & "   $r=$db->getRow($sql);" & vbCrLf
                router = router & "   if($r['num']>0){" & vbCrLf
                router = router & "      echo ""<SCRIPT>alert('" & dt.Rows(i)("Caption") & "重复了!');history.go(-1);</SCRIPT>"";" & vbCrLf
                router = router & "      exit();" & vbCrLf
                router = router & "   }" & vbCrLf & vbCrLf
            End If
        Next
        Return router
    End Function
    ''' <summary>
    ''' Builds one option tag per row flagged seekby, in row order. Each tag carries inline PHP that
    ''' adds " selected" when $seekby equals that field name. An empty result is how
    ''' createDataListGL detects that no search field is defined, and it then stops.
    ''' </summary>
    Function getSeekby() As String
        Dim str As String = ""
        Dim i As Int32
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("seekby") = True Then
                str = str & "              <option value='" & dt.Rows(i)("Field") & "' <? if($seekby==""" & dt.Rows(i)("Field") & """){ echo "" selected"";}?>>" & dt.Rows(i)("caption") & "</option>" & vbCrLf
            End If
        Next
        Return str
    End Function
    ''' <summary>
    ''' Returns the Field of the first row flagged orderby. Exit For means later flagged rows are
    ''' ignored. Returns "" when none is flagged, and createDataListGL then leaves {orderby} blank.
    ''' </summary>
    Function getOrderby() As String
        Dim str As String = ""
        Dim i As Int32
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("orderby") = True Then
                str = dt.Rows(i)("Field")
                Exit For
            End If
        Next
        Return str
    End Function
    ''' <summary>
    ''' Emits one PHP declaration for every row, with no filtering by flags. Text and char types
    ''' start as an empty string and all other types as 0; e.g. Field "hits" with Type "int" gives
    ''' $hits=0;
    ''' </summary>
    Function createDefineVar(ByVal flag As Boolean) As String
        Dim router As String = ""
        Dim i As Integer
        router = router & "//--下面是定义变量start--" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If LCase(dt.Rows(i)("Type")) Like "*text*" Or LCase(dt.Rows(i)("Type")) Like "*char*" Then
                router = router & "$" & dt.Rows(i)("Field") & "="""";" & vbCrLf
            Else
                router = router & "$" & dt.Rows(i)("Field") & "=0;" & vbCrLf
            End If
        Next
        router = router & "//--下面是定义变量end--" & vbCrLf & vbCrLf

        Return router
    End Function
    ''' <summary>
    ''' Produces the same per-row assignments as createDefineVar, wrapped in the initialization
    ''' marker comments instead of the definition markers.
    ''' </summary>
    Function varInit() As String
        Dim router As String = ""
        Dim i As Integer
        router = router & "//--下面是变量初始化start--" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If LCase(dt.Rows(i)("Type")) Like "*text*" Or LCase(dt.Rows(i)("Type")) Like "*char*" Then
                router = router & "$" & dt.Rows(i)("Field") & "="""";" & vbCrLf
            Else
                router = router & "$" & dt.Rows(i)("Field") & "=0;" & vbCrLf
            End If
        Next
        router = router & "//--下面是变量初始化end--" & vbCrLf & vbCrLf
        Return router
    End Function
    ''' <summary>
    ''' Emits one 'field'=&gt;$field, entry for every row, each ending in a comma, for pasting into
    ''' a PHP array literal.
    ''' </summary>
    Function createRightArraw() As String
        Dim router As String = ""
        Dim i As Integer

        router = router & "//--下面是=>语句start--" & vbCrLf
        For i = 0 To dt.Rows.Count - 1

            router = router & "'" & dt.Rows(i)("Field") & "'=>$" & dt.Rows(i)("Field") & "," & vbCrLf
        Next
        router = router & "//--下面是=>语句end--" & vbCrLf & vbCrLf
        Return router
    End Function
    ''' <summary>
    ''' Loads every row's PHP variable from $r, the record array fetched by the $db-&gt;getRow line
    ''' that createEditCode and createAddEditCode emit just before this fragment. Under mssql each
    ''' value passes through GetTitle, which pairs with the SetTitle wrapping used when writing.
    ''' </summary>
    Function getValueFromTable() As String
        '--取出数据 

        Dim router As String = ""
        Dim i As Integer
        router = router & "//--下面是从表中获取值的语句start--" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If databaseType = "mssql" Then
                ' Example under mssql with Field "title": $title=GetTitle($r['title']);
                router = router & "   $" & dt.Rows(i)("Field") & "=GetTitle($r['" & dt.Rows(i)("Field") & "']);" & vbCrLf
            Else
                router = router & "   $" & dt.Rows(i)("Field") & "=$r['" & dt.Rows(i)("Field") & "'];" & vbCrLf
            End If
        Next
        router = router & "//--下面是从表中获取值的语句end--" & vbCrLf & vbCrLf
        Return router
    End Function
    ''' <summary>
    ''' Emits PHP that reads posted form values into variables, in two passes over rows flagged add
    ''' or edit. The first pass assigns every such variable from $_POST. The second pass then
    ''' normalises numeric ones. The second pass must run after the first because it overwrites the
    ''' variables the first one set.
    ''' </summary>
    Function createRequst() As String
        Dim router As String = ""
        Dim i As Integer
        router = router & "//--下面是requst语句start--" & vbCrLf

        For i = 0 To dt.Rows.Count - 1
            ' Or evaluates both the add and edit columns, so a row flagged for either operation is
            ' read from the post.
            If dt.Rows(i)("add") Or dt.Rows(i)("edit") Then

                If dt.Rows(i)("EditType") = "checkbox" Then
                    ' Checkbox groups post as an array (createForm names them Field[]), so they
                    ' are joined through arrayToString first. When databaseType is not "mysql" the
                    ' function name is empty and the output is just a parenthesised expression,
                    ' e.g. $tags=(arrayToString($_POST['tags']));
                    router = router & "$" & dt.Rows(i)("Field") & "=" & If(databaseType = "mysql", "addslashes", "") & "(arrayToString($_POST['" & dt.Rows(i)("Field") & "']));" & vbCrLf
                Else
                    router = router & "$" & dt.Rows(i)("Field") & "=" & If(databaseType = "mysql", "addslashes", "") & "($_POST['" & dt.Rows(i)("Field") & "']);" & vbCrLf
                End If

            End If
        Next

        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("add") Or dt.Rows(i)("edit") Then
                ' Numeric types: an empty post becomes the text null, anything else goes through
                ' floatval. Because createInsert and createUpdate emit numeric values unquoted, an
                ' empty "age" ends up as ...,null,... in the SQL. Example: Type "int", mysql gives
                ' $age=addslashes($_POST['age']); then
                ' if($age==''){$age='null';}else{$age=floatval($age);}
                If LCase(dt.Rows(i)("Type")) Like "*int*" Or LCase(dt.Rows(i)("Type")) Like "*float*" Or LCase(dt.Rows(i)("Type")) Like "*double*" Or LCase(dt.Rows(i)("Type")) Like "*decimal*" Then
                    router = router & "if($" & dt.Rows(i)("Field") & "==''){$" & dt.Rows(i)("Field") & "='null';}else{$" & dt.Rows(i)("Field") & "=floatval($" & dt.Rows(i)("Field") & ");}" & vbCrLf
                End If

            End If
        Next

        router = router & "//--下面是requst语句end--" & vbCrLf & vbCrLf
        Return router
    End Function
    ''' <summary>
    ''' Emits the saveIt() JavaScript function that createForm's onsubmit calls. Only rows flagged
    ''' js get checks, in a fixed order: editor copy, required, integer, date, money, email, URL,
    ''' bank account and ID card. The first failing check alerts with the row's caption, usually
    ''' focuses the field and returns false, which cancels the submit. If none fails, the function
    ''' returns true.
    ''' </summary>
    Function CreateJS() As String
        Dim router As String = ""
        Dim i As Integer
        router = router & "<script language=javascript>" & vbCrLf
        router = router & "<!--" & vbCrLf
        router = router & "function saveIt(){" & vbCrLf

        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("js") = True Then

                ' For rich-editor rows the editor content is first copied into the form field by
                ' getContentValue. This runs before the required check so that check sees the
                ' edited text rather than the stale hidden value.
                If dt.Rows(i)("html") = True Then
                    router = router & "  document.pub_topic." & dt.Rows(i)("Field") & ".value =getContentValue(""" & dt.Rows(i)("Field") & """);" & vbCrLf
                End If


                If dt.Rows(i)("jsnull") = True Then
                    router = router & "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value==''){" & vbCrLf
                    router = router & "     alert('" & dt.Rows(i)("caption") & "不能为空！'); " & vbCrLf
                    ' The focus call is emitted only when the row is neither html nor
                    ' htmlEditorMini and its EditType is not "combox".
                    If dt.Rows(i)("html") = False And dt.Rows(i)("htmlEditorMini") = False And dt.Rows(i)("EditType") <> "combox" Then
                        router = router & "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                    End If
                    router = router & "     return false; " & vbCrLf
                    router = router & "  }" & vbCrLf
                End If
                '整数
                If dt.Rows(i)("Type") Like "*int*" Then
                    router = router & "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!isInteger(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                    router = router & "     alert('" & dt.Rows(i)("caption") & "数字格式不正确！'); " & vbCrLf
                    router = router & "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                    router = router & "     return false; " & vbCrLf
                    router = router & "  }" & vbCrLf

                End If

                ' Date detection lowercases the type first, so any type containing "date", such as
                ' "datetime" or "smalldatetime", gets the isDateTime check.
                If LCase(dt.Rows(i)("Type")) Like "*date*" Then
                    router = router & "  if(!isDateTime(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                    router = router & "     alert('" & dt.Rows(i)("caption") & "日期格式不正确！'); " & vbCrLf
                    router = router & "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                    router = router & "     return false; " & vbCrLf
                    router = router & "  }" & vbCrLf

                End If

                ' Money validation applies only when Type equals exactly "money"; no wildcard
                ' match is used here.
                If dt.Rows(i)("Type") = "money" Then
                    router = router & "  if(!isMoney(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                    router = router & "     alert('" & dt.Rows(i)("caption") & "货币格式不正确！'); " & vbCrLf
                    router = router & "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                    router = router & "     return false; " & vbCrLf
                    router = router & "  }" & vbCrLf

                End If
                'ismail

                If dt.Rows(i)("jsEmail") = True Then
                    router = router & "  if(!ismail(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                    router = router & "     alert('" & dt.Rows(i)("caption") & "格式不正确！'); " & vbCrLf
                    router = router & "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                    router = router & "     return false; " & vbCrLf
                    router = router & "  }" & vbCrLf
                End If
                If dt.Rows(i)("jsurl") = True Then
                    router = router & "  if(!IsURL(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                    router = router & "     alert('" & dt.Rows(i)("caption") & "网址格式不正确！'); " & vbCrLf
                    router = router & "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                    router = router & "     return false; " & vbCrLf
                    router = router & "  }" & vbCrLf
                End If

                If dt.Rows(i)("jsbank") = True Then
                    router = router & "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!isBank(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                    router = router & "     alert('" & dt.Rows(i)("caption") & "银行账号格式不正确！'); " & vbCrLf
                    router = router & "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                    router = router & "     return false; " & vbCrLf
                    router = router & "  }" & vbCrLf
                End If

                If dt.Rows(i)("jsIdCardNo") = True Then
                    router = router & "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!isIdCardNo(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbCrLf
                    router = router & "     alert('" & dt.Rows(i)("caption") & "身份证格式不正确！'); " & vbCrLf
                    router = router & "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbCrLf
                    router = router & "     return false; " & vbCrLf
                    router = router & "  }" & vbCrLf
                End If
            End If
        Next

        router = router & "  return true;" & vbCrLf
        router = router & "}" & vbCrLf
        router = router & "//-->" & vbCrLf
        router = router & "</script>" & vbCrLf
        Return router
    End Function
    ''' <summary>
    ''' Builds the HTML form and one table row per row flagged FormShow. The cell content is chosen
    ''' by EditType. modFlag true pre-fills each control from the PHP variables that createEditCode
    ''' or createAddEditCode loaded; false emits empty controls. The form name pub_topic must match
    ''' the document.pub_topic references that CreateJS emits.
    ''' </summary>
    Function createForm(ByVal modFlag As Boolean) As String
        Dim router As String = ""
        Dim i As Integer
        router = router & "<form name=pub_topic method=post action='' ID=pub_topic onsubmit='return saveIt();'>" & vbCrLf
        router = router & "<table align='center'>" & vbCrLf
        Dim tmpstr As String = ""
        Dim rowtmpstr As String
        For i = 0 To dt.Rows.Count - 1

            If dt.Rows(i)("FormShow") = True Then
                Select Case dt.Rows(i)("EditType").ToString()
                    Case "showValue"
                        ' Read-only display of the current value, escaped with htmlspecialchars.
                        rowtmpstr = "<?=htmlspecialchars($" & dt.Rows(i)("Field") & ")?>"
                    Case "textbox"
                        ' Multi-line text uses a textarea: cols come from minLen and rows are
                        ' fixed at 4.
                        If dt.Rows(i)("multi") = True Then
                            If modFlag = True Then
                                rowtmpstr = "<textarea name=" & dt.Rows(i)("Field") & " cols=" & dt.Rows(i)("minLen") & " rows=4 id=" & dt.Rows(i)("Field") _
                                                                              & "><?=$" & dt.Rows(i)("Field") & "?></textarea>" & vbCrLf
                            Else
                                rowtmpstr = "<textarea name=" & dt.Rows(i)("Field") & " cols=" & dt.Rows(i)("minLen") & " rows=4 id=" & dt.Rows(i)("Field") _
                                                                              & "></textarea>" & vbCrLf
                            End If
                        Else
                            Dim linestr As String = ""
                            'IF 是实行FCKEDOTOR 或迷你编辑器:
                            If dt.Rows(i)("html") = True Or dt.Rows(i)("htmlEditorMini") = True Then
                                rowtmpstr = "<input id=" & dt.Rows(i)("Field") & " STYLE='DISPLAY: none' type=hidden NAME='" & dt.Rows(i)("Field") & "' VALUE='<?=htmlspecialchars($" & dt.Rows(i)("Field") & ")?>'>" & vbCrLf

                            Else
                                If modFlag = True Then
                                    ' Single-line input: size comes from minLen and maxlength from
                                    ' maxLen, both taken verbatim from the row.
                                    rowtmpstr = "<input name=" & dt.Rows(i)("Field") & " id=" & dt.Rows(i)("Field") & " size=" & dt.Rows(i)("minLen") & " maxlength=" & dt.Rows(i)("maxLen") _
                                                                              & "  value='<?=$" & dt.Rows(i)("Field") & "?>'/>" & vbCrLf
                                Else
                                    rowtmpstr = "<input name=" & dt.Rows(i)("Field") & " id=" & dt.Rows(i)("Field") & " size=" & dt.Rows(i)("minLen") & " maxlength=" & dt.Rows(i)("maxLen") _
                                                                              & "  value=''/>" & vbCrLf
                                End If
                            End If
                            'IF 是实行FCKEDOTOR 或迷你编辑器:
                            If dt.Rows(i)("html") = True Then
                                ' Full editor uses the Default toolbar. The ___Config input and
                                ' ___Frame iframe ids are derived from the field name.
                                rowtmpstr = rowtmpstr & "<INPUT id=" & dt.Rows(i)("Field") & "___Config STYLE='DISPLAY: none' type=hidden>"
                                rowtmpstr = rowtmpstr & "<IFRAME id=" & dt.Rows(i)("Field") & "___Frame SRC='../FCKeditor/editor/fckeditor.html?InstanceName=" & dt.Rows(i)("Field") & "&Toolbar=Default' frameBorder=0 width=550px scrolling=no height=500></IFRAME>"
                            End If
                            '迷你FCKEDOTOR
                            If dt.Rows(i)("htmlEditorMini") = True Then
                                rowtmpstr = rowtmpstr & "<INPUT id=" & dt.Rows(i)("Field") & "___Config STYLE='DISPLAY: none' type=hidden>"
                                rowtmpstr = rowtmpstr & "<IFRAME id=" & dt.Rows(i)("Field") & "___Frame SRC='../FCKeditor/editor/fckeditor.html?InstanceName=" & dt.Rows(i)("Field") & "&Toolbar=Basic' frameBorder=0 width=550px scrolling=no height=500></IFRAME>"
                            End If
                            ' Upload rows get an iframe loading choose.php with returncontrol set
                            ' to the field name, plus a fixed note about allowed formats. The
                            ' /uppic directory named in the note is the folder createDel and
                            ' createDelOne unlink from.
                            If dt.Rows(i)("upload") = True Then
                                rowtmpstr = rowtmpstr & "<BR><IFRAME frameborder=0 scrolling=no NAME=tt src='choose.php?returncontrol=" & dt.Rows(i)("field") & "' WIDTH=300 HEIGHT=30></IFRAME>" & vbCrLf
                                rowtmpstr = rowtmpstr & "<BR>" & vbCrLf
                                rowtmpstr = rowtmpstr & "注意:<BR>" & vbCrLf
                                rowtmpstr = rowtmpstr & "1、请上传*.jpg,*.gif,*.bmp格式的文件<BR>" & vbCrLf
                                rowtmpstr = rowtmpstr & "2、大于1M的文件请用ftp上传到网站的/uppic目录下，然后在上面的文本框中输入文件名" & vbCrLf
                            End If
                            '上传视频
                            If dt.Rows(i)("uploadVedio") = True Then
                                rowtmpstr = rowtmpstr & "<BR><IFRAME frameborder=0 scrolling=no NAME=tt src='choose.php?returncontrol=" & dt.Rows(i)("field") & "' WIDTH=300 HEIGHT=30></IFRAME>" & vbCrLf
                                rowtmpstr = rowtmpstr & "<BR>" & vbCrLf
                                rowtmpstr = rowtmpstr & "注意:<BR>" & vbCrLf
                                rowtmpstr = rowtmpstr & "1、请上传*.wmv,*.asf,*.avi格式的文件<BR>" & vbCrLf
                                rowtmpstr = rowtmpstr & "2、大于1M的文件请用ftp上传到网站的/Video目录下，然后在上面的文本框中输入文件名" & vbCrLf
                            End If
                        End If
                    Case "combox"
                        ' An empty comboxTable means the options come from the comboxValue text,
                        ' one "value|text" per line. That text is trimmed first, so a trailing
                        ' line break does not yield an extra element.
                        If dt.Rows(i)("comboxTable") = "" Then
                            rowtmpstr = vbCrLf & "<select name=" & dt.Rows(i)("Field") & " id=" & dt.Rows(i)("Field") & ">" & vbCrLf
                            Dim tmpcomboxValue As String = Trim(dt.Rows(i)("comboxValue"))
                            ' Splitting on Chr(13) alone leaves the following Chr(10) at the start
                            ' of the next piece, which is why the value is later stripped of
                            ' Chr(10). Example: "1|A" CR LF "2|B" gives "1|A" and LF "2|B", and
                            ' the second yields value "2" and text "B".
                            Dim tmpcombox() As String = tmpcomboxValue.Split(Chr(13))
                            Dim tmpvalue As String = ""
                            Dim tmptext As String = ""
                            Dim tmpcombox2() As String
                            Dim j As Int32
                            For j = 0 To tmpcombox.Length - 1
                                '判断是不是有|
                                If tmpcombox(j).IndexOf("|") > 0 Then
                                    tmpcombox(j) = tmpcombox(j).Replace(vbCrLf, "")
                                    tmpcombox2 = tmpcombox(j).Split("|")
                                    tmptext = tmpcombox2(1)
                                    tmpvalue = tmpcombox2(0).Replace(Chr(10), "")
                                    If modFlag = True Then
                                        ' In edit mode each option carries inline PHP that adds "
                                        ' selected" when the field's current value equals this
                                        ' option's value.
                                        rowtmpstr = rowtmpstr & "<option value='" & tmpvalue & "' " _
                                                                 & "<? if($" & dt.Rows(i)("Field") & "==""" & tmpvalue & """){echo ' selected';}?>>" & tmptext & "</option>" & vbCrLf
                                    Else
                                        rowtmpstr = rowtmpstr & "<option value='" & tmpvalue & "'>" & tmptext & "</option>" & vbCrLf
                                    End If

                                Else
                                    MessageBox.Show("组合框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                            Next
                            rowtmpstr = rowtmpstr & "</select>" & vbCrLf
                        Else

                            ' Table-backed combo: options come at run time from the PHP
                            ' createCombox call. Arguments are table, title field, relation field
                            ' and order field, with $cataid passed as the last argument.
                            rowtmpstr = "<select name=" & dt.Rows(i)("Field") & " id=" & dt.Rows(i)("Field") & ">" & vbCrLf
                            rowtmpstr = rowtmpstr & "<?=createCombox(""" & dt.Rows(i)("comboxTable") & """,""" & dt.Rows(i)("comboxTableTitleField") & """,""" & dt.Rows(i)("comboxTableRelationField") & """,""" & dt.Rows(i)("comboxTableOrderbyField") & """,$cataid)?>" & vbCrLf
                            rowtmpstr = rowtmpstr & "</select>" & vbCrLf
                        End If
                    Case "listbox"
                        If dt.Rows(i)("listTable") = "" Then
                            ' The listbox parses listValue the same way as the combo (same
                            ' "value|text" lines, same warning) but without trimming. It renders
                            ' with size=4 so it shows as a list.
                            rowtmpstr = vbCrLf & "<select name=" & dt.Rows(i)("Field") & " id=" & dt.Rows(i)("Field") & " size=4>" & vbCrLf
                            Dim tmpcomboxValue As String = dt.Rows(i)("listValue")
                            Dim tmpcombox() As String = tmpcomboxValue.Split(Chr(13))
                            Dim j As Int32
                            For j = 0 To tmpcombox.Length - 1
                                If tmpcombox(j).IndexOf("|") > 0 Then
                                    tmpcombox(j) = tmpcombox(j).Replace(vbCrLf, "")
                                    Dim tmpcombox2() As String = tmpcombox(j).Split("|")
                                    Dim tmptext As String = tmpcombox2(1)
                                    Dim tmpvalue As String = tmpcombox2(0).Replace(Chr(10), "")
                                    If modFlag = True Then
                                        rowtmpstr = rowtmpstr & "<option value='" & tmpvalue & "' <? if($" & dt.Rows(i)("Field") & "==""" & tmpvalue & """){echo ' selected';}?>>"
                                        rowtmpstr = rowtmpstr & tmptext & "</option>" & vbCrLf

                                    Else
                                        rowtmpstr = rowtmpstr & "<option value='" & tmpvalue & "'>" & tmptext & "</option>" & vbCrLf
                                    End If

                                Else
                                    MessageBox.Show("列表框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                            Next

                            rowtmpstr = rowtmpstr & "</select>" & vbCrLf
                        Else
                            rowtmpstr = "<select name=" & dt.Rows(i)("Field") & " id=" & dt.Rows(i)("Field") & " size=4>" & vbCrLf
                            ' The table-backed listbox passes its arguments to createCombox in a
                            ' different order and number than the combo: table, relation field,
                            ' title field, tj field, order field, then the field's own variable.
                            rowtmpstr = rowtmpstr & "<?=createCombox(""" & dt.Rows(i)("listTable") & """,""" & dt.Rows(i)("listTableRelationField") & """,""" & dt.Rows(i)("listTableTitleField") & """,""" & dt.Rows(i)("listTabletjField") & """,""" & dt.Rows(i)("listTableOrderbyField") & """,$" & dt.Rows(i)("Field") & ")?>" & vbCrLf
                            rowtmpstr = rowtmpstr & "</select>" & vbCrLf
                        End If
                    Case "optionbox"
                        ' Radio buttons share the field name, so one value posts. In edit mode the
                        ' stored value is compared as a single-quoted PHP string to add "
                        ' checked".
                        Dim tmpcomboxValue As String = dt.Rows(i)("optionValue")
                        Dim tmpcombox() As String = tmpcomboxValue.Split(Chr(13))
                        Dim tmpvalue As String = ""
                        Dim tmptext As String = ""
                        Dim tmpcombox2() As String
                        Dim j As Int32

                        rowtmpstr = ""
                        For j = 0 To tmpcombox.Length - 1
                            '判断是不是有|
                            If tmpcombox(j).IndexOf("|") > 0 Then
                                '第一步删除\r\n
                                tmpcombox(j) = tmpcombox(j).Replace(vbCrLf, "")
                                '用|分隔数据
                                tmpcombox2 = tmpcombox(j).Split("|")
                                tmptext = tmpcombox2(1)
                                tmpvalue = tmpcombox2(0).Replace(Chr(10), "")
                                '如果是修改表单的话
                                If modFlag = True Then
                                    rowtmpstr = rowtmpstr & "<input type=radio name=" & dt.Rows(i)("Field") & " value='" & tmpvalue & "' <? if($" & dt.Rows(i)("Field") & "=='" & tmpvalue & "'){ echo ' checked';}?>/>" & tmptext
                                Else
                                    rowtmpstr = rowtmpstr & "<input type=radio name=" & dt.Rows(i)("Field") & " value='" & tmpvalue & "' />" & tmptext
                                End If

                            Else
                                MessageBox.Show("单选框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If
                        Next
                    Case "checkbox"
                        ' Checkbox names end in [], so PHP receives an array, which createRequst
                        ' joins via arrayToString. In edit mode each option gets its own PHP
                        ' block. That block strips &nbsp;, splits the stored value on commas and
                        ' sets $tmpstr to " checked" when this option's value is among the parts.
                        ' $tmpvar and $tmpstr are reused by every option.
                        Dim tmpcomboxValue As String = dt.Rows(i)("checkValue")
                        Dim tmpcombox() As String = tmpcomboxValue.Split(Chr(13))
                        Dim tmpvalue As String = ""
                        Dim tmptext As String = ""
                        Dim tmpcombox2() As String
                        '2、得到添加复选区
                        rowtmpstr = ""
                        Dim j As Int32
                        For j = 0 To tmpcombox.Length - 1
                            If tmpcombox(j).IndexOf("|") > 0 Then
                                '第一步删除\r\n
                                tmpcombox(j) = tmpcombox(j).Replace(vbCrLf, "")
                                tmpcombox2 = tmpcombox(j).Split("|")
                                tmptext = tmpcombox2(1)
                                tmpvalue = tmpcombox2(0).Replace(Chr(10), "")
                                If modFlag = True Then
                                    '判断是否为修改时选中
                                    rowtmpstr = rowtmpstr & "<?" & vbCrLf
                                    rowtmpstr = rowtmpstr & " $tmpvar =split("","",str_replace(""&nbsp;"","""",$" & dt.Rows(i)("Field") & "));" & vbCrLf
                                    rowtmpstr = rowtmpstr & " $tmpstr = """";" & vbCrLf
                                    rowtmpstr = rowtmpstr & " for($i=0;$i<count($tmpvar);$i++){" & vbCrLf
                                    rowtmpstr = rowtmpstr & "     if($tmpvar[$i]==""" & tmpvalue & """){" & vbCrLf
                                    rowtmpstr = rowtmpstr & "        $tmpstr="" checked"";" & vbCrLf
                                    rowtmpstr = rowtmpstr & "        break;" & vbCrLf
                                    rowtmpstr = rowtmpstr & "     }" & vbCrLf
                                    rowtmpstr = rowtmpstr & " }" & vbCrLf
                                    rowtmpstr = rowtmpstr & "?>" & vbCrLf
                                    rowtmpstr = rowtmpstr & "<input type=checkbox name=" & dt.Rows(i)("Field") & "[] value='" & tmpvalue & "' <?=$tmpstr?> />" & tmptext
                                Else
                                    rowtmpstr = rowtmpstr & "<input type=checkbox name=" & dt.Rows(i)("Field") & "[] value='" & tmpvalue & "' />" & tmptext
                                End If
                            Else
                                MessageBox.Show("多选框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If
                        Next
                End Select
                ' Rows with an upload or video-upload control get a grey background to set them
                ' apart.
                If dt.Rows(i)("upload") = True Or dt.Rows(i)("uploadVedio") = True Then
                    tmpstr = tmpstr & "<tr BGCOLOR=""#EFEFEF"">" & vbCrLf
                Else
                    tmpstr = tmpstr & "<tr>" & vbCrLf
                End If


                tmpstr = tmpstr & "<td align=right>" & dt.Rows(i)("caption") & ": </td><td align=left>" & rowtmpstr & " </td>"
                tmpstr = tmpstr & vbCrLf & "</tr>" & vbCrLf

            End If
        Next


        ' FindKey's result is a two-element array that replaces the one allocated here. Element 0
        ' is a column name or the value "无", which the generators treat as no key. Element 1 equal
        ' to "1" makes the generators quote the key as a string literal.
        Dim CharacteTmp() As String = New String(1) {}
        CharacteTmp = all.FindKey(dt)
        ' In edit mode with a key, a hidden input carries the key value back so the generated
        ' update can build its WHERE clause. The hidden action field posts $tmp, which the
        ' generated add/edit code sets to 'add' or 'mod' to choose the branch on submit.
        If modFlag = True And CharacteTmp(0) <> "无" Then
            router = router & tmpstr & "<tr><td>  </td><td> <input type='submit' name='bt_submit' value='提交' /><input name=" & CharacteTmp(0) & " type=hidden value='<?=$" & CharacteTmp(0) & "?>' /><input name='action' type='hidden' value='<?=$tmp?>' /><input name='url' type='hidden' id='url' value='<?=$url?>' /><input type='reset' name='bt_submit2' value='重置' /> </td></tr>" & vbCrLf
        Else
            router = router & tmpstr & "<tr><td>  </td><td> <input type='submit' name='bt_submit' value='提交' /><input name='action' type='hidden' value='<?=$tmp?>' /><input name='url' type='hidden' id='url' value='<?=$url?>' /><input type='reset' name='bt_submit2' value='重置' /> </td></tr>" & vbCrLf
        End If
        router = router & "</table>" & vbCrLf

        router = router & "</form>" & vbCrLf

        Return router
    End Function
    ''' <summary>
    ''' Lists every row's column with the alias prefix and strips the trailing comma; e.g. fields id
    ''' and title in table news give "select a.id,a.title from news as a".
    ''' </summary>
    Function createSelect() As String

        Dim router As String = ""
        Dim i As Integer

        router = router & "//--下面是select语句start--" & vbCrLf
        Dim tmpstr As String = ""
        tmpstr = tmpstr & "select "
        For i = 0 To dt.Rows.Count - 1
            tmpstr = tmpstr & "a." & dt.Rows(i)("Field") & ","
        Next
        tmpstr = tmpstr.Substring(0, tmpstr.Length - 1)
        router = router & tmpstr & " from " & dt.TableName & " as a" & vbCrLf
        router = router & "//--下面是select语句end--" & vbCrLf & vbCrLf
        Return router
    End Function
    ''' <summary>
    ''' Builds the insert for rows flagged add, appending column names to tmp1 and values to tmp2 in
    ''' step. A non-empty addValue replaces the posted variable with that literal. Text, char and
    ''' date values are single-quoted; under mssql they are also wrapped in SetTitle. Example
    ''' (mysql): title varchar and hits int with addValue "0" gives $sql="insert into news
    ''' (title,hits) values ('".$title."',0)";
    ''' </summary>
    Function createInsert() As String
        Dim router As String = ""
        Dim i As Integer
        router = router & "//--下面是insert语句start--" & vbCrLf
        Dim tmp1 As String = ""
        Dim tmp2 As String = ""

        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("add") = True Then
                tmp1 = tmp1 & dt.Rows(i)("Field") & ","
                Dim tmptype As String
                tmptype = dt.Rows(i)("Type")
                If databaseType = "mysql" Then
                    If LCase(dt.Rows(i)("Type")) Like "*text*" Or LCase(dt.Rows(i)("Type")) Like "*char*" Or LCase(dt.Rows(i)("Type")) Like "*date*" Then
                        If dt.Rows(i)("addValue") <> "" Then
                            tmp2 = tmp2 & "'" & dt.Rows(i)("addValue") & "',"
                        Else
                            tmp2 = tmp2 & "'"".$" & dt.Rows(i)("Field") & ".""',"
                        End If
                    Else
                        If dt.Rows(i)("addValue") <> "" Then
                            tmp2 = tmp2 & dt.Rows(i)("addValue") & ","
                        Else
                            ' Numeric values are appended unquoted. This is how the text null set
                            ' by createRequst for an empty post becomes an SQL NULL.
                            tmp2 = tmp2 & """.$" & dt.Rows(i)("Field") & "."","
                        End If
                    End If
                End If
                If databaseType = "mssql" Then
                    If LCase(dt.Rows(i)("Type")) Like "*text*" Or LCase(dt.Rows(i)("Type")) Like "*char*" Or LCase(dt.Rows(i)("Type")) Like "*date*" Then
                        If dt.Rows(i)("addValue") <> "" Then
                            tmp2 = tmp2 & "'" & dt.Rows(i)("addValue") & "',"
                        Else
                            tmp2 = tmp2 & "'"".SetTitle($" & dt.Rows(i)("Field") & ").""',"
                        End If
                    Else
                        If dt.Rows(i)("addValue") <> "" Then
                            tmp2 = tmp2 & dt.Rows(i)("addValue") & ","
                        Else
                            tmp2 = tmp2 & """.$" & dt.Rows(i)("Field") & "."","
                        End If
                    End If
                End If
            End If
        Next
        ' Both lists end with a comma once any column was added, so the last character is cut from
        ' each. The check on tmp1 keeps an empty list from being cut.
        If tmp1.Length > 0 Then
            tmp1 = tmp1.Substring(0, tmp1.Length - 1)
            tmp2 = tmp2.Substring(0, tmp2.Length - 1)
        End If
        router = router & "$sql=""insert into " & dt.TableName & " (" & tmp1 & ") values (" & tmp2 & ")"";" & vbCrLf
        router = router & "//--下面是insert语句end--" & vbCrLf & vbCrLf
        Return router
    End Function
    ''' <summary>
    ''' Builds "update table set" from rows flagged edit, then a WHERE clause from the key returned
    ''' by FindKey. String keys are quoted as '$key' and interpolated inside the PHP double-quoted
    ''' string; other keys are emitted bare. Example: edit fields title and hits, numeric key id
    ''' gives $sql="update news set title='".$title."',hits=".$hits." where id=$id";
    ''' </summary>
    Function createUpdate() As String
        Dim router As String = ""
        Dim tmp As String
        Dim i As Integer
        router = router & "//--下面是update语句start--" & vbCrLf
        tmp = ""
        tmp = tmp & "$sql=""update " & dt.TableName & " set "
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("edit") = True Then
                Dim tmptype As String
                tmptype = dt.Rows(i)("Type")
                If databaseType = "mysql" Then
                    If tmptype Like "*text*" Or tmptype Like "*char*" Or LCase(dt.Rows(i)("Type")) Like "*date*" Then
                        tmp = tmp & dt.Rows(i)("Field") & "='"".$" & dt.Rows(i)("Field") & ".""',"
                    Else
                        tmp = tmp & dt.Rows(i)("Field") & "=""" & ".$" & dt.Rows(i)("Field") & "."","
                    End If
                End If
                If databaseType = "mssql" Then
                    If tmptype Like "*text*" Or tmptype Like "*char*" Or LCase(dt.Rows(i)("Type")) Like "*date*" Then
                        tmp = tmp & dt.Rows(i)("Field") & "='"".SetTitle($" & dt.Rows(i)("Field") & ").""',"
                    Else
                        tmp = tmp & dt.Rows(i)("Field") & "=""" & ".$" & dt.Rows(i)("Field") & "."","
                    End If
                End If
            End If
        Next

        Dim CharacteTmp() As String = New String(1) {}
        CharacteTmp = all.FindKey(dt)


        ' Removes the comma that follows the last assignment before the WHERE clause is added.
        tmp = tmp.Substring(0, tmp.Length - 1)
        If CharacteTmp(0) <> "无" Then
            If CharacteTmp(1) = "1" Then
                tmp = tmp & " where " & CharacteTmp(0) & "='$" & CharacteTmp(0) & "'"";"
            Else
                tmp = tmp & " where " & CharacteTmp(0) & "=$" & CharacteTmp(0) & """;"
            End If
        Else
            ' With no key the clause is where 1=1, which matches every row of the table.
            tmp = tmp & " where 1=1""" & ";"
        End If
        router = router & tmp & vbCrLf
        router = router & "//--下面是update语句end--" & vbCrLf & vbCrLf
        Return router
    End Function
    Function createLanguage() As String
        Dim router As String = ""
        Dim i As Integer
        router = "<?" & vbCrLf
        router = router & "/*下面是语言包请在语言库中设置" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            router = router & "$lang['" & dt.Rows(i)("Field") & "']='" & dt.Rows(i)("caption1") & "';" & vbCrLf
        Next
        router = router & "*/" & vbCrLf
        router = router & "?>" & vbCrLf

        Return router
    End Function
    ''' <summary>
    ''' Add-only page code. If $action is set, it reads the post (createRequst) and, for 'add', runs
    ''' the insert from createInsert. Afterwards it blanks every field variable and sets $tmp='add',
    ''' which createForm posts back in its hidden action field. The order matters: the request
    ''' fragment must precede the insert because the insert reads its variables.
    ''' </summary>
    Function createAddCode() As String
        Dim CharacteTmp() As String = New String(1) {}
        Dim router As String = ""
        Dim i As Integer
        router = "<?" & vbCrLf
        router = router & "$action=@$_REQUEST['action'];" & vbCrLf
        router = router & "if (isset($action)){" & vbCrLf
        router = router & vbCrLf
        router = router & "//下面是取值语句" & vbCrLf
        router = router & createRequst()
        router = router & vbCrLf
        router = router & "   if($action=='add'){" & vbCrLf
        router = router & createInsert()
        router = router & "   $result=$db->query($sql);" & vbCrLf
        router = router & "   echo ""<script>alert('添加成功!');</script>"";" & vbCrLf
        router = router & "   }" & vbCrLf
        router = router & "}" & vbCrLf & vbCrLf

        CharacteTmp = all.FindKey(dt)


        For i = 0 To dt.Rows.Count - 1
            router = router & "   $" & dt.Rows(i)("Field") & "='';" & vbCrLf
        Next
        router = router & "   $tmp='add';" & vbCrLf
        router = router & "?>" & vbCrLf & vbCrLf
        Return router
    End Function
    ''' <summary>
    ''' Edit-only page code. For action 'mod' it reads the post, runs createUpdate's statement and
    ''' then redirects to the posted url. json_encode turns that url into a quoted JavaScript
    ''' string. It then loads the record named by the request key, sets $tmp='mod' and fills the
    ''' field variables via getValueFromTable, so createForm(True) shows current values.
    ''' </summary>
    Function createEditCode() As String
        Dim CharacteTmp() As String = New String(1) {}
        Dim router As String = ""
        router = "<?" & vbCrLf
        router = router & "$action=@$_REQUEST['action'];" & vbCrLf
        router = router & "if (isset($action)){" & vbCrLf
        router = router & vbCrLf
        router = router & "//下面是取值语句" & vbCrLf
        router = router & createRequst()
        router = router & vbCrLf
        router = router & "   if($action=='mod'){" & vbCrLf
        router = router & createUpdate()
        router = router & "   $result=$db->query($sql);" & vbCrLf
        router = router & "   $url=$_REQUEST['url'];" & vbCrLf
        router = router & "   echo ""<script>alert('修改成功!');location.href="".json_encode($url)."";</script>"";" & vbCrLf
        router = router & "   }" & vbCrLf
        router = router & "}" & vbCrLf & vbCrLf

        CharacteTmp = all.FindKey(dt)
        router = router & "//读取记录信息" & vbCrLf

        If CharacteTmp(0) <> "无" Then

            ' Non-string keys are passed through intval. String keys get addslashes under mysql,
            ' and otherwise the function name is empty, leaving a plain parenthesised value.
            router = router & "$" & CharacteTmp(0) & "=" & If(CharacteTmp(1) <> "1", "intval", If(databaseType = "mysql", "addslashes", "")) & "($_REQUEST['" & CharacteTmp(0) & "']);" & vbCrLf
            If CharacteTmp(1) = "1" Then
                router = router & "   $sql=""select * from " & dt.TableName & " where " & CharacteTmp(0) & "='$" & CharacteTmp(0) & "'"";" & vbCrLf
            Else
                router = router & "   $sql=""select * from " & dt.TableName & " where " & CharacteTmp(0) & "=$" & CharacteTmp(0) & """;" & vbCrLf
            End If
        Else
            ' Without a key the select covers the whole table and $r is whatever row getRow
            ' yields.
            router = router & "   $sql=""select * from " & dt.TableName & """;" & vbCrLf
        End If


        router = router & "   $r=$db->getRow($sql);" & vbCrLf
        router = router & "   $tmp='mod';" & vbCrLf

        router = router & getValueFromTable()

        router = router & "?>" & vbCrLf & vbCrLf

        Return router
    End Function
    ''' <summary>
    ''' Combined add/edit page code. The add branch runs createCheckExist before createInsert, so a
    ''' duplicate exits before the insert query is built. The mod branch updates and redirects. A
    ''' request flag of 'mod' loads the record for editing; any other flag blanks all variables and
    ''' sets $tmp='add'. One generated page can therefore serve both operations.
    ''' </summary>
    Function createAddEditCode() As String
        Dim CharacteTmp() As String = New String(1) {}
        Dim router As String = ""
        Dim i As Integer
        router = "<?" & vbCrLf
        router = router & "$action=@$_REQUEST['action'];" & vbCrLf
        router = router & "if (isset($action)){" & vbCrLf
        router = router & vbCrLf
        router = router & "//下面是取值语句" & vbCrLf
        router = router & createRequst()
        router = router & vbCrLf
        router = router & "   if($action=='add'){" & vbCrLf
        router = router & createCheckExist()
        router = router & createInsert()
        router = router & "   $result=$db->query($sql);" & vbCrLf
        router = router & "   echo ""<script>alert('添加成功!');</script>"";" & vbCrLf
        router = router & "   }" & vbCrLf

        router = router & "   if($action=='mod'){" & vbCrLf
        router = router & createUpdate()
        router = router & "   $result=$db->query($sql);" & vbCrLf
        router = router & "   $url=$_REQUEST['url'];" & vbCrLf
        router = router & "   echo ""<script>alert('修改成功!');location.href="".json_encode($url)."";</script>"";" & vbCrLf
        router = router & "   }" & vbCrLf

        router = router & "}" & vbCrLf & vbCrLf

        CharacteTmp = all.FindKey(dt)
        router = router & "//读取记录信息" & vbCrLf
        router = router & "$flag=@$_REQUEST['flag'];" & vbCrLf
        router = router & "if(isset($flag)&&$flag=='mod'){" & vbCrLf
        If CharacteTmp(0) <> "无" Then

            router = router & "$" & CharacteTmp(0) & "=" & If(CharacteTmp(1) <> "1", "intval", If(databaseType = "mysql", "addslashes", "")) & "($_REQUEST['" & CharacteTmp(0) & "']);" & vbCrLf
            If CharacteTmp(1) = "1" Then
                router = router & "   $sql=""select * from " & dt.TableName & " where " & CharacteTmp(0) & "='$" & CharacteTmp(0) & "'"";" & vbCrLf
            Else
                router = router & "   $sql=""select * from " & dt.TableName & " where " & CharacteTmp(0) & "=$" & CharacteTmp(0) & """;" & vbCrLf
            End If
        Else
            router = router & "   $sql=""select * from " & dt.TableName & """;" & vbCrLf
        End If


        router = router & "   $r=$db->getRow($sql);" & vbCrLf
        router = router & "   $tmp='mod';" & vbCrLf

        router = router & getValueFromTable()
        ' Branch taken when the page is opened without flag=mod: every field variable starts empty
        ' so the form renders blank for adding.
        router = router & "}else{" & vbCrLf

        For i = 0 To dt.Rows.Count - 1
            router = router & "   $" & dt.Rows(i)("Field") & "='';" & vbCrLf
        Next
        router = router & "   $tmp='add';" & vbCrLf
        router = router & "}" & vbCrLf
        router = router & "?>" & vbCrLf & vbCrLf

        Return router
    End Function
    ''' <summary>
    ''' Emits bulk-delete PHP that runs when $action is "del" and loops over the ids in the $news
    ''' array. For each id, every upload or video field gets its own select of the record and an
    ''' unlink of the stored file, then the record itself is deleted. One alert follows the whole
    ''' loop.
    ''' </summary>
    Function createDel() As String
        Dim router As String
        Dim i As Integer

        Dim CharacteTmp() As String = New String(1) {}
        CharacteTmp = all.FindKey(dt)

        Dim tmp As String = ""

        tmp = "//'--下面是del语句start--" & vbCrLf
        tmp = tmp & "if(isset($action) && $action==""del"")" & vbCrLf
        tmp = tmp & "{" & vbCrLf
        tmp = tmp & "     //删除操作" & vbCrLf
        ' The for loop opened here is closed after the delete statement, so the file removal and
        ' the delete run once per id in $news.
        tmp = tmp & "     for($i=0;$i<count($news);$i++)" & vbCrLf
        tmp = tmp & "     {" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("upload") = True Then

                If CharacteTmp(0) <> "无" Then
                    If CharacteTmp(1) = "1" Then
                        ' String keys quote the id; e.g. key code and table news give $sql =
                        ' "select  * from news where code='".$news[$i]."'";
                        tmp = tmp & "         $sql = ""select  * from " & dt.TableName & " where " & CharacteTmp(0) & "='"".$news[$i].""'"";" & vbCrLf

                    Else
                        tmp = tmp & "         $sql = ""select  * from " & dt.TableName & " where " & CharacteTmp(0) & "=""" & ".$news[$i];" & vbCrLf
                    End If
                Else
                    tmp = tmp & "         $sql = ""select top 1 * from " & dt.TableName & """;" & vbCrLf
                End If
                tmp = tmp & "         $r=$db->getRow($sql);" & vbCrLf
                ' Stored file names are resolved against ../uppic/ for images and ../Video/ for
                ' videos, the folders named in the upload notes that createForm emits. The @
                ' suppresses PHP warnings from unlink.
                tmp = tmp & "         $result = @unlink ('../uppic/'.$r['" & dt.Rows(i)("Field") & "']);" & vbCrLf
                tmp = tmp & "         if ($result == false) {" & vbCrLf
                tmp = tmp & "             //echo '文件已经删除!';" & vbCrLf
                tmp = tmp & "         } else {" & vbCrLf
                tmp = tmp & "             echo '无法删除文件!';" & vbCrLf
                tmp = tmp & "         }" & vbCrLf
            End If
            If dt.Rows(i)("uploadVedio") = True Then
                If CharacteTmp(0) <> "无" Then
                    If CharacteTmp(1) = "1" Then
                        tmp = tmp & "         $sql = ""select  * from " & dt.TableName & " where " & CharacteTmp(0) & "='"".$news[$i].""'"";" & vbCrLf
                    Else
                        tmp = tmp & "         $sql = ""select  * from " & dt.TableName & " where " & CharacteTmp(0) & "=""" & ".$news[$i];" & vbCrLf
                    End If
                Else
                    tmp = tmp & "         $sql = ""select top 1 * from " & dt.TableName & """;" & vbCrLf
                End If
                tmp = tmp & "         $r=$db->getRow($sql);" & vbCrLf
                tmp = tmp & "         $result = @unlink ('../Video/'.$r['" & dt.Rows(i)("Field") & "']);" & vbCrLf
                tmp = tmp & "         if ($result == false) {" & vbCrLf
                tmp = tmp & "             //echo '文件已经删除!';" & vbCrLf
                tmp = tmp & "         } else {" & vbCrLf
                tmp = tmp & "             echo  '无法删除文件!';" & vbCrLf
                tmp = tmp & "         }" & vbCrLf
            End If
        Next

        If CharacteTmp(0) <> "无" Then
            If CharacteTmp(1) = "1" Then
                tmp = tmp & "         $sql = ""delete from " & dt.TableName & " where " & CharacteTmp(0) & "='"".$news[$i].""'"";" & vbCrLf
            Else
                tmp = tmp & "         $sql = ""delete from " & dt.TableName & " where " & CharacteTmp(0) & "=""" & ".$news[$i];" & vbCrLf
            End If
        Else
            tmp = tmp & "         $sql = ""select top 1 * from " & dt.TableName & """;" & vbCrLf
        End If
        tmp = tmp & "         $result=$db->query($sql);" & vbCrLf
        tmp = tmp & "         if($result)" & vbCrLf
        tmp = tmp & "         {" & vbCrLf
        tmp = tmp & "         //echo ""成功!"";" & vbCrLf
        tmp = tmp & "         }else{" & vbCrLf
        tmp = tmp & "         echo ""有错产生!"";" & vbCrLf
        tmp = tmp & "         }" & vbCrLf
        tmp = tmp & "     }" & vbCrLf
        tmp = tmp & "     echo ""<script>alert('删除成功!');</script>"";" & vbCrLf
        tmp = tmp & " }" & vbCrLf
        tmp = tmp & "//--下面是del语句end--" & vbCrLf
        router = tmp
        Return router
    End Function
    ''' <summary>
    ''' Single-record version of createDel. It uses the key variable itself (for example $id)
    ''' instead of $news[$i] and has no loop, so the page must have set that variable beforehand.
    ''' </summary>
    Function createDelOne() As String
        Dim router As String
        Dim i As Integer
        Dim CharacteTmp() As String = New String(1) {}
        router = ""
        CharacteTmp = all.FindKey(dt)

        router = "//'--下面是del语句start--" & vbCrLf
        router = router & "if(isset($action) && $action==""del"")" & vbCrLf
        router = router & "{" & vbCrLf
        router = router & "     //删除操作" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("upload") = True Then
                If CharacteTmp(0) <> "无" Then
                    If CharacteTmp(1) = "1" Then
                        router = router & "         $sql = ""select  * from " & dt.TableName & " where " & CharacteTmp(0) & "='$" & CharacteTmp(0) & "'"";" & vbCrLf

                    Else
                        router = router & "         $sql = ""select  * from " & dt.TableName & " where " & CharacteTmp(0) & "=$" & CharacteTmp(0) & """;" & vbCrLf
                    End If
                Else
                    router = router & "         $sql = ""select top 1 * from " & dt.TableName & """;" & vbCrLf
                End If
                router = router & "         $r=$db->getRow($sql);" & vbCrLf
                router = router & "         $result = @unlink ('../uppic/'.$r['" & dt.Rows(i)("Field") & "']);" & vbCrLf
                router = router & "         if ($result == false) {" & vbCrLf
                router = router & "             //echo '文件已经删除!';" & vbCrLf
                router = router & "         } else {" & vbCrLf
                router = router & "             echo '无法删除文件!';" & vbCrLf
                router = router & "         }" & vbCrLf
            End If
            If dt.Rows(i)("uploadVedio") = True Then
                If CharacteTmp(0) <> "无" Then
                    If CharacteTmp(1) = "1" Then
                        router = router & "         $sql = ""select  * from " & dt.TableName & " where " & CharacteTmp(0) & "='$" & CharacteTmp(0) & "'"";" & vbCrLf

                    Else
                        router = router & "         $sql = ""select  * from " & dt.TableName & " where " & CharacteTmp(0) & "=$" & CharacteTmp(0) & """;" & vbCrLf
                    End If
                Else
                    router = router & "         $sql = ""select top 1 * from " & dt.TableName & """;" & vbCrLf
                End If
                router = router & "         $r=$db->getRow($sql);" & vbCrLf
                router = router & "         $result = @unlink ('../Video/'.$r['" & dt.Rows(i)("Field") & "']);" & vbCrLf
                router = router & "         if ($result == false) {" & vbCrLf
                router = router & "             //echo '文件已经删除!';" & vbCrLf
                router = router & "         } else {" & vbCrLf
                router = router & "             echo  '无法删除文件!';" & vbCrLf
                router = router & "         }" & vbCrLf
            End If
        Next
        If CharacteTmp(0) <> "无" Then
            If CharacteTmp(1) = "1" Then
                router = router & "         $sql = ""delete from " & dt.TableName & " where " & CharacteTmp(0) & "='$" & CharacteTmp(0) & "'"";" & vbCrLf
            Else
                router = router & "         $sql = ""delete from " & dt.TableName & " where " & CharacteTmp(0) & "=$" & CharacteTmp(0) & """;" & vbCrLf
            End If
        Else
            router = router & "         $sql = ""select top 1 * from " & dt.TableName & """;" & vbCrLf
        End If
        router = router & "         $result=$db->query($sql);" & vbCrLf
        router = router & "         if($result)" & vbCrLf
        router = router & "         {" & vbCrLf
        router = router & "         //echo ""成功!"";" & vbCrLf
        router = router & "         }else{" & vbCrLf
        router = router & "         echo ""有错产生!"";" & vbCrLf
        router = router & "         }" & vbCrLf
        router = router & "     echo ""<script>alert('删除成功!');</script>"";" & vbCrLf
        router = router & " }" & vbCrLf
        router = router & "//--下面是del语句end--" & vbCrLf
        Return router
    End Function
    ''' <summary>
    ''' Fills the datalistTpl.php template from the php folder under the application start path. It
    ''' replaces its placeholders with the table name, file names, key, search options, ordering,
    ''' column headings, lookup functions, cell values and createDel's bulk-delete code. With no
    ''' seekby row it shows a message and exits, returning Nothing. A missing orderby only warns and
    ''' leaves ordering empty.
    ''' </summary>
    Public Function createDataListGL(ByVal phpfile As String, ByVal phpModifyFile As String) As String
        Dim tmp As String = ""
        Dim templestr As String = ""
        Dim str As String
        Dim i As Int32
        Dim j As Int32
        templestr = "datalistTpl.php"
        Dim sre As System.IO.StreamReader
        ' The template is read with the system default encoding, so it must be saved in that
        ' encoding for non-ASCII text to survive.
        sre = New System.IO.StreamReader(Application.StartupPath & "\php\" & templestr, System.Text.Encoding.Default)
        str = sre.ReadToEnd
        sre.Close()
        '设置表名
        str = str.Replace("{tablename}", dt.TableName)
        str = str.Replace("{phpfile}", phpfile)
        ' When the table has no key this substitutes the value "无" from FindKey literally.
        str = str.Replace("{primaryKey}", all.FindKey(dt)(0))
        tmp = getSeekby()
        If tmp = "" Then
            MessageBox.Show("您还没有定义搜索字段！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        End If
        str = str.Replace("{seekby}", tmp)
        tmp = getOrderby()
        If tmp = "" Then
            MessageBox.Show("您还没有定义排序字段！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            str = str.Replace("{orderby}", "")
        Else
            ' Only the first orderby field is used and ordering is always descending; e.g.
            ' "addtime" gives " order by addtime desc".
            str = str.Replace("{orderby}", " order by " & tmp & " desc")
        End If
        tmp = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                ' The heading uses Caption when it is neither DBNull nor empty, and falls back to
                ' Field otherwise.
                If Not Information.IsDBNull(dt.Rows(i)("Caption")) Then
                    If dt.Rows(i)("Caption") <> "" Then
                        tmp = tmp & "          <TD ALIGN=""center"" BGCOLOR=""#799AE1""><FONT COLOR=""#FFFFFF"">" & dt.Rows(i)("Caption") & "</FONT> </td>" & vbCrLf
                    Else
                        tmp = tmp & "          <TD ALIGN=""center"" BGCOLOR=""#799AE1""><FONT COLOR=""#FFFFFF"">" & dt.Rows(i)("Field") & "</FONT> </td>" & vbCrLf
                    End If
                Else
                    tmp = tmp & "          <TD ALIGN=""center"" BGCOLOR=""#799AE1""><FONT COLOR=""#FFFFFF"">" & dt.Rows(i)("Field") & "</FONT> </td>" & vbCrLf
                End If

            End If
        Next
        str = str.Replace("{columnTitle}", tmp)
        str = str.Replace("{phpModifyFile}", phpModifyFile)
        '生成取组合框值的函数
        tmp = ""
        For i = 0 To dt.Rows.Count - 1
            ' For static combos a PHP lookup function is generated that maps a stored value to its
            ' label. Example: Field "state", comboxValue "1|Yes" and "0|No" give function
            ' get_state($state){ switch($state){ Case "1": return "Yes"; break; ... }}.
            If dt.Rows(i)("EditType") = "combox" And dt.Rows(i)("comboxValue") <> "" Then
                tmp = tmp & "//生成函数" & dt.Rows(i)("caption") & vbCrLf
                tmp = tmp & "function get_" & dt.Rows(i)("Field") & "($" & dt.Rows(i)("Field") & "){" & vbCrLf
                tmp = tmp & "    switch($" & dt.Rows(i)("Field") & "){" & vbCrLf
                Dim tmpcomboxValue As String = dt.Rows(i)("comboxValue")
                Dim tmpcombox() As String = tmpcomboxValue.Split(Chr(13))
                Dim tmpvalue As String = ""
                Dim tmptext As String = ""
                Dim tmpcombox2() As String
                For j = 0 To tmpcombox.Length - 1
                    '判断是不是有|
                    If tmpcombox(j).IndexOf("|") > 0 Then
                        tmpcombox(j) = tmpcombox(j).Replace(vbCrLf, "")
                        tmpcombox2 = tmpcombox(j).Split("|")
                        tmptext = tmpcombox2(1)
                        tmpvalue = tmpcombox2(0).Replace(Chr(10), "").Replace(vbCrLf, "")
                        tmp = tmp & "    Case """ & tmpvalue & """:" & vbCrLf
                        tmp = tmp & "        return """ & tmptext & """;" & vbCrLf
                        tmp = tmp & "        break;" & vbCrLf
                    Else
                        MessageBox.Show("组合框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Next
                tmp = tmp & "    }" & vbCrLf
                tmp = tmp & "}" & vbCrLf
                ' This writes to dt itself. The column below then echoes get_state($r["state"]),
                ' and createDataList and createDataListNoPages also use it when later called on
                ' the same table.
                dt.Rows(i)("viewValue") = "get_" & dt.Rows(i)("Field") & "($r[""" & dt.Rows(i)("Field") & """])"
            End If
            If dt.Rows(i)("EditType") = "optionbox" And dt.Rows(i)("optionValue") <> "" Then
                tmp = tmp & "//生成函数" & dt.Rows(i)("caption") & vbCrLf
                tmp = tmp & "function get_" & dt.Rows(i)("Field") & "($" & dt.Rows(i)("Field") & "){" & vbCrLf
                tmp = tmp & "    switch($" & dt.Rows(i)("Field") & "){" & vbCrLf
                Dim tmpcomboxValue As String = dt.Rows(i)("optionValue")
                Dim tmpcombox() As String = tmpcomboxValue.Split(Chr(13))
                Dim tmpvalue As String = ""
                Dim tmptext As String = ""
                Dim tmpcombox2() As String
                For j = 0 To tmpcombox.Length - 1
                    '判断是不是有|
                    If tmpcombox(j).IndexOf("|") > 0 Then
                        tmpcombox(j) = tmpcombox(j).Replace(vbCrLf, "")
                        tmpcombox2 = tmpcombox(j).Split("|")
                        tmptext = tmpcombox2(1)
                        tmpvalue = tmpcombox2(0).Replace(Chr(10), "").Replace(vbCrLf, "")
                        tmp = tmp & "    Case """ & tmpvalue & """:" & vbCrLf
                        tmp = tmp & "        return """ & tmptext & """;" & vbCrLf
                        tmp = tmp & "        break;" & vbCrLf
                    Else
                        MessageBox.Show("列表框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Next
                tmp = tmp & "    }" & vbCrLf
                tmp = tmp & "}" & vbCrLf
                dt.Rows(i)("viewValue") = "get_" & dt.Rows(i)("Field") & "($r[""" & dt.Rows(i)("Field") & """])"
            End If

        Next
        str = str.Replace("{phpfunction}", tmp)
        tmp = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                ' A non-empty viewValue is echoed as a PHP expression. Otherwise combo cells
                ' resolve their label through getComboxTitle with the combo's table settings. All
                ' other edit types echo the raw value, or &nbsp; when it is empty.
                If dt.Rows(i)("viewValue") <> "" Then
                    tmp = tmp & "<TD ALIGN=""CENTER""><? echo " & dt.Rows(i)("viewValue") & "?></td>" & vbCrLf
                Else
                    Select Case dt.Rows(i)("EditType").ToString()
                        Case "combox"
                            tmp = tmp & "<TD ALIGN=""CENTER""><? if($r['" & dt.Rows(i)("Field") & "']<>''){ echo getComboxTitle(""" & dt.Rows(i)("comboxTable") & """, """ & dt.Rows(i)("comboxTableRelationField") & """, """ & dt.Rows(i)("comboxTableTitleField") & """, $r[""" & dt.Rows(i)("Field") & """],""" & dt.Rows(i)("comboxTabletjField") & """ );}else{echo '&nbsp;';}?> </td>" & vbCrLf
                        Case "optionbox"
                            tmp = tmp & "<TD ALIGN=""CENTER""><? if($r['" & dt.Rows(i)("Field") & "']<>''){ echo $r['" & dt.Rows(i)("Field") & "'];}else{echo '&nbsp;';}?> </td>" & vbCrLf
                        Case "textbox"
                            tmp = tmp & "<TD ALIGN=""CENTER""><? if($r['" & dt.Rows(i)("Field") & "']<>''){ echo $r['" & dt.Rows(i)("Field") & "'];}else{echo '&nbsp;';}?> </td>" & vbCrLf
                        Case Else
                            tmp = tmp & "<TD ALIGN=""CENTER""><? if($r['" & dt.Rows(i)("Field") & "']<>''){ echo $r['" & dt.Rows(i)("Field") & "'];}else{echo '&nbsp;';}?> </td>" & vbCrLf
                    End Select
                End If
            End If
        Next
        str = str.Replace("{columnValue}", tmp)
        str = str.Replace("{delcode}", createDel())
        Return str

    End Function
    ''' <summary>
    ''' Emits an unpaged list of every record with a running number and edit/add/delete links per
    ''' row. Headings are chosen by the view column but cells by dataListShow, so headings and cells
    ''' line up only when the two flags agree for each row.
    ''' </summary>
    Function createDataList() As String
        Dim router As String = ""
        Dim i As Integer
        router = router & "<TABLE BORDER=""1"" ALIGN=""CENTER"">" & vbCrLf
        router = router & "<TR>"
        router = router & "<TD ALIGN=""CENTER"">序号 </td>" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("view") = True Then
                router = router & "<TD ALIGN=""CENTER"">" & dt.Rows(i)("Caption") & " </td>" & vbCrLf
            End If
        Next
        router = router & "<TD ALIGN=""CENTER"">操作 </td>" & vbCrLf
        router = router & "</TR>" & vbCrLf
        router = router & "<?" & vbCrLf
        ' Selects the whole table and loops with $db->fetch_row; $i starts at 1 and is incremented
        ' after each row for the sequence column.
        router = router & " $sql=""select * from " & dt.TableName & """;" & vbCrLf

        router = router & " $result=$db->query($sql);" & vbCrLf
        router = router & " $i=1;" & vbCrLf
        router = router & " while($r=$db->fetch_row($result)){" & vbCrLf
        router = router & " ?>" & vbCrLf
        router = router & "<TR>" & vbCrLf
        router = router & "<TD ALIGN=""CENTER""><?=$i?> </td>" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                If dt.Rows(i)("viewValue") <> "" Then
                    router = router & "<TD ALIGN=""CENTER""><? echo " & dt.Rows(i)("viewValue") & "?></td>" & vbCrLf
                Else
                    Select Case dt.Rows(i)("EditType").ToString()
                        Case "combox"
                            router = router & "<TD ALIGN=""CENTER""><? if($r['" & dt.Rows(i)("Field") & "']<>''){ echo getComboxTitle(""" & dt.Rows(i)("comboxTable") & """, """ & dt.Rows(i)("comboxTableRelationField") & """, """ & dt.Rows(i)("comboxTableTitleField") & """, $r[""" & dt.Rows(i)("Field") & """],""" & dt.Rows(i)("comboxTabletjField") & """ );}else{echo '&nbsp;';}?> </td>" & vbCrLf
                        Case "optionbox"
                            router = router & "<TD ALIGN=""CENTER""><? if($r['" & dt.Rows(i)("Field") & "']<>''){ echo $r['" & dt.Rows(i)("Field") & "'];}else{echo '&nbsp;';}?> </td>" & vbCrLf
                        Case "textbox"
                            router = router & "<TD ALIGN=""CENTER""><? if($r['" & dt.Rows(i)("Field") & "']<>''){ echo $r['" & dt.Rows(i)("Field") & "'];}else{echo '&nbsp;';}?> </td>" & vbCrLf
                        Case Else
                            router = router & "<TD ALIGN=""CENTER""><? if($r['" & dt.Rows(i)("Field") & "']<>''){ echo $r['" & dt.Rows(i)("Field") & "'];}else{echo '&nbsp;';}?> </td>" & vbCrLf
                    End Select
                End If
            End If
        Next
        ' The edit and delete links always read $r["id"], independent of the key FindKey reports.
        ' The add link has an empty href, so it targets the current page.
        router = router & "<TD ALIGN=""CENTER""><A href='?flag=mod&id=<?=$r[""id""]?>'>修改</A> | <A href=''>添加</A> | <A href='?flag=del&id=<?=$r[""id""]?>'>删除</A> </td>" & vbCrLf
        router = router & "</TR>" & vbCrLf
        router = router & "<?" & vbCrLf
        router = router & " $i++;" & vbCrLf
        router = router & "}" & vbCrLf
        router = router & "?>" & vbCrLf
        router = router & "</TABLE>" & vbCrLf
        Return router
    End Function
    ''' <summary>
    ''' Same header and cell rules as createDataList, but without the operations heading and link
    ''' column.
    ''' </summary>
    Function createDataListNoPages() As String
        Dim router As String = ""
        Dim i As Integer
        router = router & "<TABLE BORDER=""1"" ALIGN=""CENTER"">" & vbCrLf
        router = router & "<TR>"
        router = router & "<TD ALIGN=""CENTER"">序号 </td>" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("view") = True Then
                router = router & "<TD ALIGN=""CENTER"">" & dt.Rows(i)("Caption") & " </td>" & vbCrLf
            End If
        Next
        router = router & "</TR>" & vbCrLf
        router = router & "<?" & vbCrLf
        router = router & " $sql=""select * from " & dt.TableName & """;" & vbCrLf

        router = router & " $result=$db->query($sql);" & vbCrLf
        router = router & " $i=1;" & vbCrLf
        router = router & " while($r=$db->fetch_row($result)){" & vbCrLf
        router = router & " ?>" & vbCrLf
        router = router & "<TR>" & vbCrLf
        router = router & "<TD ALIGN=""CENTER""><?=$i?> </td>" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                If dt.Rows(i)("viewValue") <> "" Then
                    router = router & "<TD ALIGN=""CENTER""><? echo " & dt.Rows(i)("viewValue") & "?></td>" & vbCrLf
                Else
                    Select Case dt.Rows(i)("EditType").ToString()
                        Case "combox"
                            router = router & "<TD ALIGN=""CENTER""><? if($r['" & dt.Rows(i)("Field") & "']<>''){ echo getComboxTitle(""" & dt.Rows(i)("comboxTable") & """, """ & dt.Rows(i)("comboxTableRelationField") & """, """ & dt.Rows(i)("comboxTableTitleField") & """, $r[""" & dt.Rows(i)("Field") & """],""" & dt.Rows(i)("comboxTabletjField") & """ );}else{echo '&nbsp;';}?> </td>" & vbCrLf
                        Case "optionbox"
                            router = router & "<TD ALIGN=""CENTER""><? if($r['" & dt.Rows(i)("Field") & "']<>''){ echo $r['" & dt.Rows(i)("Field") & "'];}else{echo '&nbsp;';}?> </td>" & vbCrLf
                        Case "textbox"
                            router = router & "<TD ALIGN=""CENTER""><? if($r['" & dt.Rows(i)("Field") & "']<>''){ echo $r['" & dt.Rows(i)("Field") & "'];}else{echo '&nbsp;';}?> </td>" & vbCrLf
                        Case Else
                            router = router & "<TD ALIGN=""CENTER""><? if($r['" & dt.Rows(i)("Field") & "']<>''){ echo $r['" & dt.Rows(i)("Field") & "'];}else{echo '&nbsp;';}?> </td>" & vbCrLf
                    End Select
                End If
            End If
        Next


        router = router & "</TR>" & vbCrLf
        router = router & "<?" & vbCrLf
        router = router & " $i++;" & vbCrLf
        router = router & "}" & vbCrLf
        router = router & "?>" & vbCrLf
        router = router & "</TABLE>" & vbCrLf
        Return router
    End Function
    ''' <summary>
    ''' Colours generated code in the RichTextBox by handing power.SeekColorIt start and end markers
    ''' and a colour for each region kind: PHP blocks, script blocks, block comments, then lines
    ''' starting with //. Script tags are passed in both spellings because CreateJS emits lowercase
    ''' &lt;script&gt; while createCheckExist emits uppercase &lt;SCRIPT&gt;.
    ''' </summary>
    Public Sub colorCode(ByVal code As RichTextBox)
        power.SeekColorIt("<?", "?>", Color.Red, code)
        power.SeekColorIt("<script", "</script>", Color.DarkRed, code)
        power.SeekColorIt("<SCRIPT", "</SCRIPT>", Color.DarkRed, code)
        power.SeekColorIt("/*", "*/", Color.Gray, code)
        power.SeekColorRow("//", Color.Gray, code)
    End Sub
End Class
