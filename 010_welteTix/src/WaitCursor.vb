''' <summary>
''' Turns on the application-wide wait cursor when constructed and turns it off in Dispose, so a
''' Using block shows it for its duration. The property reads and writes the single global
''' Application.UseWaitCursor flag and only acts on a real change, so a nested instance's Dispose
''' also clears it for the outer one.
''' </summary>
Public Class WaitCursor
    Implements IDisposable

    Public Sub New()
        Me.IsWaitCursor = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.IsWaitCursor = False
    End Sub

    Public Property IsWaitCursor As Boolean
        Get
            Return Application.UseWaitCursor
        End Get
        Set(value As Boolean)
            If (Application.UseWaitCursor <> value) Then
                Application.UseWaitCursor = value

                Cursor.Current = If(value, Cursors.WaitCursor, Cursors.Default)

                Console.WriteLine(Cursor.Current)
            End If
        End Set
    End Property
End Class
