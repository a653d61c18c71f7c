Option Strict On
Option Explicit On

Imports System.Data.Metadata.Edm
Imports System.Data.Objects.DataClasses

#Region "EDM Relationship Metadata"

<Assembly: EdmRelationshipAttribute("TeldeTo", "FK_tblArchivo_tblArchivoSubCategoria", "tblArchivoSubCategoria", RelationshipMultiplicity.One, GetType(tblArchivoSubCategoria), "tblArchivo", RelationshipMultiplicity.Many, GetType(tblArchivo), True)>
<Assembly: EdmRelationshipAttribute("TeldeTo", "FK_tblArchivo_tblProyecto", "tblProyecto", RelationshipMultiplicity.One, GetType(tblProyecto), "tblArchivo", RelationshipMultiplicity.Many, GetType(tblArchivo), True)>
<Assembly: EdmRelationshipAttribute("TeldeTo", "FK_tblArchivoSubCategoria_tblArchivoCategoria", "tblArchivoCategoria", RelationshipMultiplicity.One, GetType(tblArchivoCategoria), "tblArchivoSubCategoria", RelationshipMultiplicity.Many, GetType(tblArchivoSubCategoria), True)>
<Assembly: EdmRelationshipAttribute("TeldeTo", "FK_tblFase_tblProyecto", "tblProyecto", RelationshipMultiplicity.One, GetType(tblProyecto), "tblFase", RelationshipMultiplicity.Many, GetType(tblFase), True)>
<Assembly: EdmRelationshipAttribute("TeldeTo", "FK_tblGasto_tblProyecto", "tblProyecto", RelationshipMultiplicity.One, GetType(tblProyecto), "tblGasto", RelationshipMultiplicity.Many, GetType(tblGasto), True)>
<Assembly: EdmRelationshipAttribute("TeldeTo", "FK_tblGastoRecurso_tblGasto", "tblGasto", RelationshipMultiplicity.One, GetType(tblGasto), "tblGastoRecurso", RelationshipMultiplicity.Many, GetType(tblGastoRecurso), True)>
<Assembly: EdmRelationshipAttribute("TeldeTo", "FK_tblGastoRecurso_tblRecurso", "tblRecurso", RelationshipMultiplicity.One, GetType(tblRecurso), "tblGastoRecurso", RelationshipMultiplicity.Many, GetType(tblGastoRecurso), True)>
<Assembly: EdmRelationshipAttribute("TeldeTo", "FK_tblHora_tblRecurso", "tblRecurso", RelationshipMultiplicity.One, GetType(tblRecurso), "tblHora", RelationshipMultiplicity.Many, GetType(tblHora), True)>
<Assembly: EdmRelationshipAttribute("TeldeTo", "FK_tblHora_tblTarea", "tblTarea", RelationshipMultiplicity.One, GetType(tblTarea), "tblHora", RelationshipMultiplicity.Many, GetType(tblHora), True)>
<Assembly: EdmRelationshipAttribute("TeldeTo", "FK_tblProyecto_tblCliente", "tblCliente", RelationshipMultiplicity.One, GetType(tblCliente), "tblProyecto", RelationshipMultiplicity.Many, GetType(tblProyecto), True)>
<Assembly: EdmRelationshipAttribute("TeldeTo", "FK_tblProyecto_tblEstado", "tblEstado", RelationshipMultiplicity.One, GetType(tblEstado), "tblProyecto", RelationshipMultiplicity.Many, GetType(tblProyecto), True)>
<Assembly: EdmRelationshipAttribute("TeldeTo", "FK_tblTarea_tblEstado", "tblEstado", RelationshipMultiplicity.One, GetType(tblEstado), "tblTarea", RelationshipMultiplicity.Many, GetType(tblTarea), True)>
<Assembly: EdmRelationshipAttribute("TeldeTo", "FK_tblTarea_tblFase", "tblFase", RelationshipMultiplicity.One, GetType(tblFase), "tblTarea", RelationshipMultiplicity.Many, GetType(tblTarea), True)>
<Assembly: EdmRelationshipAttribute("TeldeTo", "FK_tblTarea_tblPrioridad", "tblPrioridad", RelationshipMultiplicity.One, GetType(tblPrioridad), "tblTarea", RelationshipMultiplicity.Many, GetType(tblTarea), True)>
<Assembly: EdmRelationshipAttribute("TeldeTo", "FK_tblTarea_tblRecurso", "tblRecurso", RelationshipMultiplicity.One, GetType(tblRecurso), "tblTarea", RelationshipMultiplicity.Many, GetType(tblTarea), True)>
<Assembly: EdmRelationshipAttribute("TeldeTo", "tblProyectoRecurso", "tblProyecto", RelationshipMultiplicity.Many, GetType(tblProyecto), "tblRecurso", RelationshipMultiplicity.Many, GetType(tblRecurso))>

#End Region
