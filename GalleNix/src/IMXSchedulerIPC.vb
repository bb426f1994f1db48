' WCF contract of four operations; SendChanges returns a nullable Boolean, so callers get True,
' False or no value.
Imports System.ServiceModel

<ServiceContract()>
Public Interface IMXSchedulerIPC
    <OperationContract()>
    Function IsBusy() As IsBusy

    <OperationContract()>
    Sub StartTask(taskId As Integer)

    <OperationContract()>
    Function SendChanges() As Boolean?

    <OperationContract()>
    Sub AcceptChangesAndSave()
End Interface
