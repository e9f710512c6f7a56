''' <summary>
''' Holds one group's eight text values, which only the constructor sets and nothing changes
''' afterwards, and compares two groups field by field. Two of them, noGrupo and maestro, stay
''' private and are read only within the class.
''' </summary>
Public Class Grupo

    Private ReadOnly noGrupo As String
    Private ReadOnly maestro As String

    Public ReadOnly Property ClaveMateria As String
    Public ReadOnly Property ClaveGrupo As String
    Public ReadOnly Property Horario As String
    Public ReadOnly Property ClaveEscuela As String
    Public ReadOnly Property CicloEscolar As String
    Public ReadOnly Property Periodo As String

    Public Sub New(claveMateria As String, claveGrupo As String, noGrupo As String, maestro As String, horario As String, claveEscuela As String, cicloEscolar As String, periodo As String)
        Me.ClaveMateria = claveMateria
        Me.ClaveGrupo = claveGrupo
        Me.noGrupo = noGrupo
        Me.maestro = maestro
        Me.Horario = horario
        Me.ClaveEscuela = claveEscuela
        Me.CicloEscolar = cicloEscolar
        Me.Periodo = periodo
    End Sub

    ''' <summary>
    ''' Es el mismo grupo cuando todos sus valores son iguales salvo el maestro: un grupo con dos maestros se muestra una sola vez.
    ''' </summary>
    Public Function EsIgualA(otro As Grupo) As Boolean
        ' VB's = treats a Nothing value and an empty string as equal, so such groups match, while
        ' an otro of Nothing throws NullReferenceException.
        Return ClaveMateria = otro.ClaveMateria AndAlso ClaveGrupo = otro.ClaveGrupo AndAlso noGrupo = otro.noGrupo AndAlso
               Horario = otro.Horario AndAlso ClaveEscuela = otro.ClaveEscuela AndAlso
               CicloEscolar = otro.CicloEscolar AndAlso Periodo = otro.Periodo
    End Function

End Class
