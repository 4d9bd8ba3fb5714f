Option Strict On
Option Explicit On


Namespace QuateRa
Partial Public Class DissenyFisicBancDadesDataContext
	Inherits System.Data.Linq.DataContext
	
	Private Shared mappingSource As System.Data.Linq.Mapping.MappingSource = New System.Data.Linq.Mapping.AttributeMappingSource
	
  End Class
End Namespace
