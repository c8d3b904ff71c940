''' <summary>
''' Separate context for the production database, with the same constructor and model rules as
''' AlraTecEntities.
''' </summary>
Public Class AlraTecProduccionEntities
    Inherits DbContext

    Public Sub New()
        MyBase.New("name=AlraTecProduccionEntities")
    End Sub

    Protected Overrides Sub OnModelCreating(modelBuilder As DbModelBuilder)
        Throw New UnintentionalCodeFirstException()
    End Sub

    Public Overridable Property PlanProduccion() As DbSet(Of PlanProduccion)
    Public Overridable Property ProductoPan() As DbSet(Of ProductoPan)

End Class
