''' <summary>
''' Form class declared with no fields, methods or event handlers of its own.
''' </summary>
Public Class frmRecipeControlMail


End Class
