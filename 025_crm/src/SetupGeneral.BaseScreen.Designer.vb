Partial Class SetupGeneral
    Inherits BaseScreen

End Class
