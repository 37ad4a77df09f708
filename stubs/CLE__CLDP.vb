' Stands in for the maker's call-parameter object CLE__CLDP (what the menu hands a form it opens) and for
' CLE__EVNT (the controls shared between forms). The picking form reads no member of either.

Public Class CLE__CLDP
End Class

Public Class CLE__EVNT
End Class
