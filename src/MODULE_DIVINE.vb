Module MODULE_DIVINE
    Function Hasard(mini As Integer, maxi As Integer) As Integer
        '***********************************************************
        ' Détermine de manière aléatoire un entier entre min et max
        '***********************************************************
        Dim rs As Single
        ' Reseeds from the system timer on every call.
        Randomize()
        rs = Rnd()
        ' Rnd stays below 1, so mini=1, maxi=6 yields 1 through 6.
        Return Int((maxi - mini + 1) * rs) + mini
    End Function
End Module
