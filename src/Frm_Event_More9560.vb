''' <summary>The event page that WorkMain fills for the 9560-type modules: Frm_Event_More's page.</summary>
Public Class Frm_Event_More9560
    Inherits Frm_Event_More
End Class
