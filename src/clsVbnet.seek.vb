Partial Public Class clsVbnet

    ''' <summary>
    ''' Returns Visual Basic source lines, not SQL; the generated code appends keyword conditions to
    ''' tj, one per searchable row of dt.
    ''' </summary>
    Public Function create_seek() As String
        Dim va As String = ""
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("seekby") = True And dt.Rows(i)("EditType") = "textbox" Then
                ' Keyword quotes are doubled by the generated code, and the caption becomes a
                ' trailing comment.
                va &= "           tj &="" or " & dt.Rows(i)("field") & " like '%"" & txt_keywords.Text.Trim.Replace(""'"", ""''"") & ""%' "" '" & dt.Rows(i)("caption") & vbCrLf
            End If
            ' A textbox row typed datetime passes both tests and emits two clauses.
            If dt.Rows(i)("seekby") = True And (dt.Rows(i)("EditType") = "datetimepicker" Or dt.Rows(i)("type") = "datetime") Then
                ' Year, month and day are matched separately, so keyword 3 also hits day 13.
                va &= "           tj &="" or year(" & dt.Rows(i)("field") & ") like '%"" & txt_keywords.Text.Trim.Replace(""'"", ""''"") & ""%' or month(" & dt.Rows(i)("field") & ") like '%"" & txt_keywords.Text.Trim.Replace(""'"", ""''"") & ""%' or day(" & dt.Rows(i)("field") & ") like '%"" & txt_keywords.Text.Trim.Replace(""'"", ""''"") & ""%' "" '" & dt.Rows(i)("caption") & vbCrLf
            End If
            If dt.Rows(i)("seekby") = True And dt.Rows(i)("EditType") = "combox" Then
                ' A combox row with empty comboxTable emits nothing; comboxTabletjField goes in as
                ' a raw extra condition.
                If dt.Rows(i)("comboxTable") <> "" Then
                    If dt.Rows(i)("comboxTabletjField") <> "" Then
                        va &= "           tj &="" or " & dt.Rows(i)("field") & " in (select " & dt.Rows(i)("comboxTableRelationField") & " from " & dt.Rows(i)("comboxTable") & " where " & dt.Rows(i)("comboxTabletjField") & " and " & dt.Rows(i)("comboxTableTitleField") & " like '%"" & txt_keywords.Text.Trim.Replace(""'"", ""''"") & ""%') "" '" & dt.Rows(i)("caption") & vbCrLf
                    Else
                        va &= "           tj &="" or " & dt.Rows(i)("field") & " in (select " & dt.Rows(i)("comboxTableRelationField") & " from " & dt.Rows(i)("comboxTable") & " where " & dt.Rows(i)("comboxTableTitleField") & " like '%"" & txt_keywords.Text.Trim.Replace(""'"", ""''"") & ""%') "" '" & dt.Rows(i)("caption") & vbCrLf
                    End If
                End If
            End If

        Next
        If va <> "" Then
            ' Each clause begins with or, so the false 1=2 opens the group, which then matches
            ' when any clause does; the block runs only for a non-blank keyword.
            va = "If txt_keywords.Text.Trim <> """" Then" & vbCrLf & "           tj &= "" and (1=2 """ & vbCrLf & va & "           tj &= "")""" & vbCrLf & "       End If" & vbCrLf
        End If
        ' Empty when no row qualifies.
        Return va
    End Function


End Class 'end class
