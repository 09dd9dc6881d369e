Partial Public Class Greensheet

End Class
