''' <summary>
''' Declares a public class that defines no fields, methods or event handlers.
''' </summary>
Public Class frmSupplierProduxtAlias

End Class
