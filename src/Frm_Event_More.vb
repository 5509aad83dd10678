''' <summary>
''' The event page of the models whose log ReadEventlog_More reads (WorkMain's step 8): Frm_Event's
''' page with a column for each value a record holds; the columns after the time are headed by
''' their index.
''' </summary>
Public Class Frm_Event_More
    Inherits Frm_Event

    Public Sub New()
        DataGridView1.ColumnCount = 26
    End Sub
End Class
