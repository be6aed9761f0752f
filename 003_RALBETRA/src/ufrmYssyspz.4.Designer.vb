Partial Class ufrmYssyspz
    Inherits RALBETRA.ufrmMore

End Class
