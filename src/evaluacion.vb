''' <summary>
''' Five named values, numbered 0 to 4 in declared order.
''' </summary>
Friend Enum evaluacion
    inscritos
    materias
    grupos
    maestros
    maestrosxgrupo
End Enum
