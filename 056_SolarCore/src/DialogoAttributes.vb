''' <summary>
''' Marks an enumeration whose values are MetroMessageBoxButtons values: a MetroMessageBox reads
''' it as the buttons to show, in whichever argument it comes.
''' </summary>
<AttributeUsage(AttributeTargets.Enum)>
Friend NotInheritable Class BotoesDoDialogoAttribute
    Inherits Attribute
End Class

''' <summary>
''' Marks an enumeration whose values are MetroMessageBoxIcon type codes: a MetroMessageBox reads
''' it as the picture to show, in whichever argument it comes.
''' </summary>
<AttributeUsage(AttributeTargets.Enum)>
Friend NotInheritable Class ImagemDoDialogoAttribute
    Inherits Attribute
End Class
