Module MODULE_DIVINE
    Function Hasard(mini As Integer, maxi As Integer) As Integer
        '***********************************************************
        ' Détermine de manière aléatoire un entier entre min et max
        '***********************************************************
        ' Seeds from the system timer on the first call only. Reseeding on every call ties the
        ' draws made within one tick of that timer to each other.
        Static seeded As Boolean
        If Not seeded Then Randomize()
        seeded = True
        ' Rnd stays below 1, so mini=1, maxi=6 yields 1 through 6.
        Return Int((maxi - mini + 1) * Rnd()) + mini
    End Function
End Module
