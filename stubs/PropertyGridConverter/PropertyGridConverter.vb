' Stand-in for the outside PropertyGridConverter library (not served by any registry).
' The parts name it only in TypeConverter attributes, so that a PropertyGrid (025's XMLEditor)
' shows a nested settings object as an expandable row: ExpandableObjectConverter does that work.
Namespace STANDARDIZE.[New].Serialization.PropertyGrid.CommonTypes.PropertyGridConverter

    ''' <summary>
    ''' Shows an object's public properties as child rows in a PropertyGrid.
    ''' </summary>
    Public Class PropertyGridConverter
        Inherits System.ComponentModel.ExpandableObjectConverter
    End Class

End Namespace
