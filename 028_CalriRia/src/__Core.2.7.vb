Option Explicit On
Partial Public Class __Core

End Class
