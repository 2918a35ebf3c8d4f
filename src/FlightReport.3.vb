Imports Microsoft.WindowsCE.Forms



Partial Public Class FlightReport
    Inherits System.Windows.Forms.Form

End Class
