' Generates source text for pages from the field rows in dt, where each row describes one form
' field through its Field, caption, Type and flag columns. getSeekby and getOrderby pick out one
' field name each, CreateJS_CHECK builds a client-side JavaScript validation function for the form
' named pub_topic, and createPictureDeal emits C# upload and delete button handlers. Every method
' reads dt directly, so dt must be assigned before any of them is called. Each method walks the
' rows in table order, so that order decides the order of the generated code.
Partial Public Class clsCsharp
    ''' <summary>
    ''' One row per form field, read by column name; every method here indexes into it and fails if
    ''' it is Nothing.
    ''' </summary>
    Public dt As DataTable
    Public databaseType As String
    Public path As String = ""
    Public template_admin_list As String
    Public template_list, template_view, template_add As String
    Public template_type As Boolean = True


    ''' <summary>
    ''' Returns the Field of the first row whose seekby flag is true, stopping at the first match,
    ''' or an empty string when no row is flagged or the table has no rows.
    ''' </summary>
    Public Function getSeekby() As String
        Dim Seekby As String = ""
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("seekby") = True Then
                Seekby = dt.Rows(i)("Field")
                Exit For
            End If
        Next
        Return Seekby
    End Function


    ''' <summary>
    ''' Same scan as getSeekby for the orderby flag: the first flagged row wins and later flagged
    ''' rows are ignored, with an empty string when none is flagged.
    ''' </summary>
    Public Function getOrderby() As String
        Dim Orderby As String = ""
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("orderby") = True Then
                Orderby = dt.Rows(i)("Field")
                Exit For
            End If
        Next
        Return Orderby
    End Function

    'JS检测
    Public Function CreateJS_CHECK() As String
        ' Builds a JavaScript saveIt() that checks each row with js set, in row order, and returns
        ' false at the first failing check after an alert and, mostly, a focus call, so only one
        ' message shows per submit.
        Dim sss As String = ""
        sss = sss & "function saveIt(){" & vbNewLine
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("js") = True Then
                ' For rich-text fields, the editor's HTML is copied into the form field first, so
                ' the empty check that follows tests the edited content and not a stale value.
                If dt.Rows(i)("html") = True Or dt.Rows(i)("htmlEditorMini") = True Then
                    sss += "  document.pub_topic." + dt.Rows(i)("Field") + ".value = eWebEditor.getHTML();" + vbNewLine
                End If
                If dt.Rows(i)("jsnull") = True Then
                    sss = sss & "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value==''){" & vbNewLine
                    sss = sss & "     alert('" & dt.Rows(i)("caption") & "不能为空！'); " & vbNewLine
                    ' Focus is emitted only for plain inputs; editor fields get the alert and the
                    ' return false but no focus call.
                    If dt.Rows(i)("html") = False And dt.Rows(i)("htmlEditorMini") = False Then
                        sss = sss & "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbNewLine
                    End If
                    sss = sss & "     return false; " & vbNewLine
                    sss = sss & "  }" & vbNewLine
                End If
                ' Like with "*int*" matches any type name containing "int", e.g. "int", "bigint",
                ' "smallint" or "tinyint". The datetime and money checks below need an exact type
                ' name.
                If dt.Rows(i)("Type") Like "*int*" Then

                    sss = sss & "  if(!isInteger(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbNewLine
                    sss = sss & "     alert('" & dt.Rows(i)("caption") & "数字格式不正确！'); " & vbNewLine
                    sss = sss & "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbNewLine
                    sss = sss & "     return false; " & vbNewLine
                    sss = sss & "  }" & vbNewLine
                End If
                If dt.Rows(i)("Type") = "datetime" Then
                    sss = sss & "  if(!isDateTime(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbNewLine
                    sss = sss & "     alert('" & dt.Rows(i)("caption") & "日期格式不正确！'); " & vbNewLine
                    sss = sss & "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbNewLine
                    sss = sss & "     return false; " & vbNewLine
                    sss = sss & "  }" & vbNewLine
                End If
                If dt.Rows(i)("Type") = "money" Then
                    sss = sss & "  if(!isMoney(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbNewLine
                    sss = sss & "     alert('" & dt.Rows(i)("caption") & "货币格式不正确！'); " & vbNewLine
                    sss = sss & "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbNewLine
                    sss = sss & "     return false; " & vbNewLine
                    sss = sss & "  }" & vbNewLine
                End If
                ' The email and URL checks run only on non-empty values, so an optional field left
                ' blank passes. Only jsnull rejects blanks.
                If dt.Rows(i)("jsEmail") = True Then
                    sss = sss & "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!ismail(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbNewLine
                    sss = sss & "     alert('" & dt.Rows(i)("caption") & "格式不正确！'); " & vbNewLine
                    sss = sss & "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbNewLine
                    sss = sss & "     return false; " & vbNewLine
                    sss = sss & "  }" & vbNewLine
                End If
                If dt.Rows(i)("jsurl") = True Then
                    sss = sss & "  if(document.pub_topic." & dt.Rows(i)("Field") & ".value!=''&&!IsURL(document.pub_topic." & dt.Rows(i)("Field") & ".value)){" & vbNewLine
                    sss = sss & "     alert('" & dt.Rows(i)("caption") & "网址格式不正确！'); " & vbNewLine
                    sss = sss & "     document.pub_topic." & dt.Rows(i)("Field") & ".focus();" & vbNewLine
                    sss = sss & "     return false; " & vbNewLine
                    sss = sss & "  }" & vbNewLine
                End If
            End If
        Next
        ' Reached only when no emitted check returned false. With no js rows at all, the function
        ' just returns true.
        sss = sss & "  return true;" & vbNewLine
        sss = sss & "}" & vbNewLine
        Return sss
    End Function

    'html  图片上传
    Public Function createPictureDeal() As String
        ' For each row with both upload and FormShow set, emits a pair of handlers named from the
        ' field. For field "pic", these use Button_upload_pic_Click, FileUpload_pic, Image_pic and
        ' a control named pic holding the stored file name, and the page must also declare
        ' lblMessage.
        Dim str As String = ""
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("upload") = True And dt.Rows(i)("FormShow") = True Then
                str += "   protected void Button_upload_" + dt.Rows(i)("field") + "_Click(object sender, System.EventArgs e)" + vbNewLine
                str = str & "    {" & vbNewLine
                str = str & "" & vbNewLine
                str += "        if (FileUpload_" + dt.Rows(i)("field") + ".PostedFile.ContentLength > 0)" + vbNewLine
                str = str & "        {" & vbNewLine
                str = str & "            string FileExt = """";" & vbNewLine
                str = str & "            string fileName="""";" & vbNewLine
                str += "            fileName=FileUpload_" + dt.Rows(i)("field") + ".Value.Trim().ToLower();" + vbNewLine
                str = str & "" & vbNewLine
                ' The generated code takes the last three characters as the extension, so
                ' "photo.jpeg" gives "peg"; the outer test therefore also compares the last four
                ' characters with "jpeg".
                str = str & "            FileExt = fileName.Substring(fileName.Length -3,3);" & vbNewLine
                str = str & "" & vbNewLine
                str = str & "            if (FileExt == ""gif"" | FileExt == ""jpg"" | FileExt == ""bmp"" | FileExt == ""png"" | FileExt == ""tif"" | fileName.Substring(fileName.Length - 4, 4) == ""jpeg"" | FileExt == ""ppt"" | FileExt == ""xls"" | FileExt == ""doc"" | FileExt == ""rar"" | FileExt == ""zip"")" & vbNewLine
                str = str & "            {" & vbNewLine
                ' Splitting on backslash keeps only the part after the last one, for
                ' client-supplied full paths. The text after the last dot is then checked again,
                ' e.g. "C:\docs\a.b.jpg" gives "a.b.jpg", then "jpg".
                str = str & "                string[] FileSplit = fileName.Split('\\');" & vbNewLine
                str = str & "" & vbNewLine
                str = str & "                string FileName = FileSplit[FileSplit.Length - 1];" & vbNewLine
                str = str & "" & vbNewLine
                str = str & "                string[] Exts = FileName.Split('.');" & vbNewLine
                str = str & "                string Ext = Exts[Exts.Length - 1];" & vbNewLine
                str = str & "" & vbNewLine
                str = str & "                if (Ext != ""jpg"" & Ext != ""jpeg"" & Ext != ""gif"" & Ext != ""bmp"" & Ext != ""png"" & Ext != ""tif"" & Ext != ""ppt"" & Ext != ""xls"" & Ext != ""doc"" & Ext != ""rar"" & Ext != ""zip"")" & vbNewLine
                str = str & "                {" & vbNewLine
                str = str & "                    lblMessage.Text = ""<script>alert('对不起，只能上传扩展名为gif、jpg、bmp、png、tif、jpeg、ppt、xls、doc、rar、zip等文件！');</script>"";" & vbNewLine
                str = str & "                }" & vbNewLine
                str = str & "                else" & vbNewLine
                str = str & "                {" & vbNewLine
                ' The name is built from time parts, with seconds padded to two digits and
                ' milliseconds to three, then joined: second 9 and millisecond 123 give "09123".
                ' Two uploads in the same millisecond get the same name.
                str = str & "                    FileName = DateTime.Now.Year + ""_"" + DateTime.Now.Month + ""_"" + DateTime.Now.Day + ""_"" + DateTime.Now.Hour + ""_"" + DateTime.Now.Minute + ""_"" + DateTime.Now.Second.ToString(""00"") + DateTime.Now.Millisecond.ToString(""000"") + ""."" + Ext;" & vbNewLine
                ' The file is written under the uppic folder one level above the page, resolved to
                ' a disk path by Server.MapPath, using the generated time-based name.
                str += "                    FileUpload_" + dt.Rows(i)("field") + ".PostedFile.SaveAs(Server.MapPath(""../uppic/"") + FileName);" + vbNewLine
                str = str & "                    lblMessage.Text = ""<script>alert('上传成功！');</script>"";" & vbNewLine
                ' The field control stores only the bare file name, while the image URL carries
                ' the "../uppic/" prefix. The delete handler relies on that URL to locate the
                ' file.
                str += "                    " + dt.Rows(i)("field") + ".Text = FileName;" + vbNewLine
                str += "                    Image_" + dt.Rows(i)("field") + ".Visible = true;" + vbNewLine
                str += "                    Image_" + dt.Rows(i)("field") + ".ImageUrl = ""../uppic/"" + FileName;" + vbNewLine
                str = str & "                }" & vbNewLine
                str = str & "            }" & vbNewLine
                str = str & "            else" & vbNewLine
                str = str & "            {" & vbNewLine
                str = str & "                lblMessage.Text = ""<script>alert('对不起，只能上传扩展名为gif、jpg、bmp、png、tif、jpeg、ppt、xls、doc、rar、zip等文件！');</script>"";" & vbNewLine
                str = str & "            }" & vbNewLine
                str = str & "        }" & vbNewLine
                str = str & "    }" & vbNewLine
                str = str & "" & vbNewLine
                str += "    protected void Button_delete_" + dt.Rows(i)("field") + "_Click(object sender, System.EventArgs e)" + vbNewLine
                str = str & "    {" & vbNewLine
                ' Delete works from the image's current URL. If no file is there, only the "not
                ' found" message is set, and the field text and image stay as they were.
                str += "        if (File.Exists(Server.MapPath(Image_" + dt.Rows(i)("field") + ".ImageUrl)))" + vbNewLine
                str = str & "        {" & vbNewLine
                str += "            File.Delete(Server.MapPath(Image_" + dt.Rows(i)("field") + ".ImageUrl));" + vbNewLine
                str += "            Image_" + dt.Rows(i)("field") + ".ImageUrl = """";" + vbNewLine
                ' The concatenation in the generated C# yields the same "</script>" text at run
                ' time as the upload messages.
                str = str & "            lblMessage.Text = ""<script>alert('删除成功!');<"" + ""/script>"";" & vbNewLine
                str += "            " + dt.Rows(i)("field") + ".Text = """";" + vbNewLine
                str += "            Image_" + dt.Rows(i)("field") + ".Visible = false;" + vbNewLine
                str = str & "        }" & vbNewLine
                str = str & "        else" & vbNewLine
                str = str & "        {" & vbNewLine
                str = str & "            lblMessage.Text = ""<script>alert('文件不存在!');<"" + ""/script>"";" & vbNewLine
                str = str & "        }" & vbNewLine
                str = str & "    }" & vbNewLine
            End If
        Next

        ' Assigning to the function name returns the accumulated text, which is an empty string
        ' when no row has both flags set.
        createPictureDeal = str


    End Function


End Class
