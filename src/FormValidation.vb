''' <summary>
''' Mono has no ContainerControl.Validate, so what is typed into the control that has the focus
''' would not reach its row before a save. Validate of these forms writes that control's bindings
''' back, as validating it does; a value that does not convert stays unwritten.
''' </summary>
Module FormValidation
    Sub WriteActiveBindings(ByVal form As ContainerControl)
        Dim active As Control = form.ActiveControl
        While TypeOf active Is ContainerControl AndAlso CType(active, ContainerControl).ActiveControl IsNot Nothing
            active = CType(active, ContainerControl).ActiveControl
        End While
        If active Is Nothing Then Exit Sub
        For Each b As Binding In active.DataBindings
            Try
                b.WriteValue()
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is InvalidCastException
            End Try
        Next
    End Sub
End Module

Partial Public Class Form1
    Public Shadows Function Validate() As Boolean
        WriteActiveBindings(Me)
        Return True
    End Function
End Class

Partial Public Class prefs
    Public Shadows Function Validate() As Boolean
        WriteActiveBindings(Me)
        Return True
    End Function
End Class
