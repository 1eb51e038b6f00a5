''' <summary>
''' The wait screen: each screen shows it with Show while its background worker loads or saves,
''' and closes it with Close when the worker completes.
''' </summary>
Public Class F_wait

End Class
