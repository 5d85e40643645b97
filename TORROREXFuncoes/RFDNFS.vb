Public Class RFDNFS
End Class
