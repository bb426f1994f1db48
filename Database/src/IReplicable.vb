''' <summary>
''' interface class to expose a class or type is replicatable
''' </summary>
''' <remarks>to be use for primarry keys on a table on which rows can be replicated (data copy)</remarks>
Public Interface IReplicable
   ''' <summary>
   ''' <para>
   ''' Function to Get a clone of Current Object
   ''' </para>
   ''' </summary>
   ''' <returns>Object</returns>
   Function GetReplicate() As Object
End Interface
