''' <summary>
''' Entity Framework entity for one scheduled task row. IsReference on the data contract makes
''' serialization keep shared references instead of copying them, and every change to a mapped
''' property goes through the Changing/Changed reporting pair so the data layer can track it.
''' </summary>
<Global.System.Serializable()> _
<Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="ZALVIRIOModel", Name:="SCHEDULED_TASKS")> _
<Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=true)> _
Public Class SCHEDULED_TASKS
    Inherits Global.System.Data.Objects.DataClasses.EntityObject
    '''<summary>
    ''' Create a new SCHEDULED_TASKS object.
    '''</summary>
    '''<param name="iD">Initial value of the ID property.</param>
    '''<param name="tYPE">Initial value of the TYPE property.</param>
    '''<param name="iNTERVAL">Initial value of the INTERVAL property.</param>
    '''<param name="lAST_RESULT">Initial value of the LAST_RESULT property.</param>
    '''<param name="eXECUTION_TIME">Initial value of the EXECUTION_TIME property.</param>
    '''<param name="nEXT_EXECUTION_DATE">Initial value of the NEXT_EXECUTION_DATE property.</param>
    '''<param name="nEXT_EXECUTION_TIME">Initial value of the NEXT_EXECUTION_TIME property.</param>
    Public Shared Function CreateSCHEDULED_TASKS(ByVal id As Long, ByVal tYPE As Integer, ByVal iNTERVAL As Integer, ByVal lAST_RESULT As Integer, ByVal eXECUTION_TIME As Global.System.TimeSpan, ByVal nEXT_EXECUTION_DATE As Date, ByVal nEXT_EXECUTION_TIME As Global.System.TimeSpan) As SCHEDULED_TASKS
        ' The factory sets only the non-nullable properties other than ENABLED. ENABLED keeps its
        ' field default of 0, and LAST_OCCURRED and JOB_ID stay Nothing until they are assigned.
        Dim sCHEDULED_TASKS As New SCHEDULED_TASKS()
        sCHEDULED_TASKS.ID = id
        sCHEDULED_TASKS.TYPE = tYPE
        sCHEDULED_TASKS.INTERVAL = iNTERVAL
        sCHEDULED_TASKS.LAST_RESULT = lAST_RESULT
        sCHEDULED_TASKS.EXECUTION_TIME = eXECUTION_TIME
        sCHEDULED_TASKS.NEXT_EXECUTION_DATE = nEXT_EXECUTION_DATE
        sCHEDULED_TASKS.NEXT_EXECUTION_TIME = nEXT_EXECUTION_TIME
        Return sCHEDULED_TASKS
    End Function
    '''<summary>
    ''' There are no comments for Property ID in the schema.
    '''</summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    Public Property ID() As Long
        Get
            Return Me._ID
        End Get
        Set
            ' ID is the entity key. The equality check makes assigning the same key a no-op that
            ' reports nothing. Any other value is reported as a change to the key.
            If (Me._ID <> value) Then
                ' Changing must be reported before the field is overwritten and Changed after it,
                ' so the tracker sees the old value first and then the new one. The name passed in
                ' must match the property name in the model.
                Me.ReportPropertyChanging("ID")
                Me._ID = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, "ID")
                Me.ReportPropertyChanged("ID")
            End If
        End Set
    End Property
    Private _ID As Long
    '''<summary>
    ''' There are no comments for Property TYPE in the schema.
    '''</summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    Public Property TYPE() As Integer
        Get
            Return Me._TYPE
        End Get
        Set
            ' Unlike ID, this setter has no equality check. Assigning the value it already holds
            ' still goes through change tracking.
            Me.ReportPropertyChanging("TYPE")
            Me._TYPE = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, "TYPE")
            Me.ReportPropertyChanged("TYPE")
        End Set
    End Property
    Private _TYPE As Integer
    '''<summary>
    ''' There are no comments for Property INTERVAL in the schema.
    '''</summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    Public Property INTERVAL() As Integer
        Get
            Return Me._INTERVAL
        End Get
        Set
            Me.ReportPropertyChanging("INTERVAL")
            Me._INTERVAL = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, "INTERVAL")
            Me.ReportPropertyChanged("INTERVAL")
        End Set
    End Property
    Private _INTERVAL As Integer
    '''<summary>
    ''' There are no comments for Property LAST_OCCURRED in the schema.
    '''</summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    Public Property LAST_OCCURRED() As Global.System.Nullable(Of Date)
        Get
            Return Me._LAST_OCCURRED
        End Get
        Set
            ' Nothing is a valid value here and means the task has no recorded last run.
            Me.ReportPropertyChanging("LAST_OCCURRED")
            Me._LAST_OCCURRED = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, "LAST_OCCURRED")
            Me.ReportPropertyChanged("LAST_OCCURRED")
        End Set
    End Property
    Private _LAST_OCCURRED As Global.System.Nullable(Of Date)
    '''<summary>
    ''' There are no comments for Property LAST_RESULT in the schema.
    '''</summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    Public Property LAST_RESULT() As Integer
        Get
            Return Me._LAST_RESULT
        End Get
        Set
            Me.ReportPropertyChanging("LAST_RESULT")
            Me._LAST_RESULT = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, "LAST_RESULT")
            Me.ReportPropertyChanged("LAST_RESULT")
        End Set
    End Property
    Private _LAST_RESULT As Integer
    '''<summary>
    ''' There are no comments for Property ENABLED in the schema.
    '''</summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    Public Property ENABLED() As Integer
        Get
            Return Me._ENABLED
        End Get
        Set
            Me.ReportPropertyChanging("ENABLED")
            Me._ENABLED = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, "ENABLED")
            Me.ReportPropertyChanged("ENABLED")
        End Set
    End Property
    ''' <summary>
    ''' A new object starts with ENABLED at 0 unless the caller sets it. The factory does not take
    ''' this value.
    ''' </summary>
    Private _ENABLED As Integer = 0
    '''<summary>
    ''' There are no comments for Property JOB_ID in the schema.
    '''</summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    Public Property JOB_ID() As Global.System.Nullable(Of Long)
        Get
            Return Me._JOB_ID
        End Get
        Set
            Me.ReportPropertyChanging("JOB_ID")
            ' Nothing is a valid value and leaves the task without a linked job.
            Me._JOB_ID = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, "JOB_ID")
            Me.ReportPropertyChanged("JOB_ID")
        End Set
    End Property
    Private _JOB_ID As Global.System.Nullable(Of Long)
    '''<summary>
    ''' There are no comments for Property EXECUTION_TIME in the schema.
    '''</summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    Public Property EXECUTION_TIME() As Global.System.TimeSpan
        Get
            Return Me._EXECUTION_TIME
        End Get
        Set
            Me.ReportPropertyChanging("EXECUTION_TIME")
            ' EXECUTION_TIME is a time of day held as a TimeSpan with no date part.
            Me._EXECUTION_TIME = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, "EXECUTION_TIME")
            Me.ReportPropertyChanged("EXECUTION_TIME")
        End Set
    End Property
    Private _EXECUTION_TIME As Global.System.TimeSpan
    '''<summary>
    ''' There are no comments for Property NEXT_EXECUTION_DATE in the schema.
    '''</summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    Public Property NEXT_EXECUTION_DATE() As Date
        Get
            Return Me._NEXT_EXECUTION_DATE
        End Get
        Set
            Me.ReportPropertyChanging("NEXT_EXECUTION_DATE")
            ' The next run is stored as two columns, this date and NEXT_EXECUTION_TIME. Each
            ' setter reports only its own column, so moving a run to another day and hour takes
            ' two assignments.
            Me._NEXT_EXECUTION_DATE = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, "NEXT_EXECUTION_DATE")
            Me.ReportPropertyChanged("NEXT_EXECUTION_DATE")
        End Set
    End Property
    Private _NEXT_EXECUTION_DATE As Date
    '''<summary>
    ''' There are no comments for Property NEXT_EXECUTION_TIME in the schema.
    '''</summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    Public Property NEXT_EXECUTION_TIME() As Global.System.TimeSpan
        Get
            Return Me._NEXT_EXECUTION_TIME
        End Get
        Set
            Me.ReportPropertyChanging("NEXT_EXECUTION_TIME")
            Me._NEXT_EXECUTION_TIME = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, "NEXT_EXECUTION_TIME")
            Me.ReportPropertyChanged("NEXT_EXECUTION_TIME")
        End Set
    End Property
    Private _NEXT_EXECUTION_TIME As Global.System.TimeSpan
End Class
