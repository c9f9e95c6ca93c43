Public Class frmInvitation
    ' Display-only preview of a party invitation; frmParty.cmdPreview fills every label and the
    ' picture before Show.
End Class
