Public Class Form1
    'lus et écrits par creer_xts et lire_xts (xts.vb)
    Public installme As Boolean
    Public txt_installme As String
    Public le_trainset As String = "" 'chorde vide

End Class
