Partial Class SetupGeneral
    Inherits crm.BaseScreen

End Class
