''' <summary>
''' Marks the class of a plug-in assembly that the integration runner creates: it must implement
''' Iintegration and have a public parameterless constructor.
''' </summary>
<AttributeUsage(AttributeTargets.Class, AllowMultiple:=False, Inherited:=False)> Public Class IntegratorStartupAttribute
    Inherits Attribute
End Class
