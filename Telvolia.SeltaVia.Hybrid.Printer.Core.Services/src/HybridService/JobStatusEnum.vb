' Defines the job states exchanged with the hybrid print service, serialized through data
' contracts with each member marked EnumMember so that it is written and read by its name.
Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace HybridService

    ''' <summary>
    ''' The contract name and namespace set here are what the serializer writes and expects for this
    ''' type.
    ''' </summary>
    <GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
    <DataContract(Name:="JobStatusEnum",
    Namespace:="https://api.lettergate.example/hybrid/1.0.1/")>
    Public Enum JobStatusEnum As Integer
        ''' <summary>
        ''' Zero is the default value of any JobStatusEnum field that has not been assigned, so such
        ''' a field reads as NoJob.
        ''' </summary>
        <EnumMember>
        NoJob = 0
        <EnumMember>
        Received = 1
        <EnumMember>
        Pending = 2
        <EnumMember>
        Finished = 3
        <EnumMember>
        Failed = 4
        <EnumMember>
        Cancelled = 5
        <EnumMember>
        Approved = 6
        <EnumMember>
        Waiting = 7
        <EnumMember>
        Deleted = 8
        <EnumMember>
        ConvertedToSingleJob = 9
        <EnumMember>
        InDelivery = 10
        <EnumMember>
        CompletedWithErrors = 11
        <EnumMember>
        Cleaned = 12
    End Enum

End Namespace
