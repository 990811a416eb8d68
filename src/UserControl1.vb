''' <summary>
''' Keeps a position number and slides Button1 to match it. Assigning color converts the text to an
''' integer and moves the button 5 pixels right of X1 on the matching control, l1 to l9. Reading
''' color returns the stored number as text.
''' </summary>
Public Class UserControl1
    Public Property color() As String
        Get
            Return _value
        End Get
        Set(ByVal value As String)
            Try
                ' If CInt cannot convert the text, it throws, the error is swallowed below, and
                ' both _value and the button stay unchanged; "3.6" rounds to 4.
                _value = CInt(value)
                Select Case _value
                    Case 1
                        Button1.Left = Me.l1.X1 + 5
                    Case 2
                        Button1.Left = Me.l2.X1 + 5
                    Case 3
                        Button1.Left = Me.l3.X1 + 5
                    Case 4
                        Button1.Left = Me.l4.X1 + 5
                    Case 5
                        Button1.Left = Me.l5.X1 + 5
                    Case 6
                        Button1.Left = Me.l6.X1 + 5
                    Case 7
                        Button1.Left = Me.l7.X1 + 5
                    Case 8
                        Button1.Left = Me.l8.X1 + 5
                    Case 9
                        Button1.Left = Me.l9.X1 + 5
                    ' Numbers outside 1 to 9 are stored but leave the button where it is.
                    Case Else
                End Select
            Catch ex As Exception

            End Try
        End Set
    End Property
    ''' <summary>
    ''' Starts at 9, but the button moves only once color is assigned.
    ''' </summary>
    Private _value As Integer = 9
    Private Sub Button1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown

    End Sub

    Private Sub Button1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseMove

    End Sub
End Class
