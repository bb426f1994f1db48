' WCF service contract with two parameterless operations that callers invoke remotely.
Imports System.ServiceModel

<ServiceContract()>
Public Interface IMXBusinessIPC
    <OperationContract()>
    Sub ImportChangeDataAndSave()
    <OperationContract()>
    Sub AcceptChangesAndSave()
End Interface
