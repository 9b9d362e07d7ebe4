Imports System.IO

Namespace Infodesk.Core

  ''' <summary>The form-mail import of Outlook Infodesk.</summary>
  Public Class Importer
    ''' <summary>The local copy of the import settings, in the user's working folder.</summary>
    Public Shared Function GetLocalImportFilePath() As String
      Return Path.Combine(Common.LocalWorkingPath, InfodeskImportSettings.FileName)
    End Function
  End Class

  ''' <summary>An Outlook item property a form-mail field can be put into.</summary>
  Public Class MappingItem
    Public Property OlPropertyName As String
    Public Property OlPropertyIsReadOnly As Boolean

    Public Sub New(name As String, Optional isReadOnly As Boolean = False)
      OlPropertyName = name
      OlPropertyIsReadOnly = isReadOnly
    End Sub
  End Class

  ''' <summary>
  ''' The properties of contacts and tasks for the import mapping: Outlook's own ones and the user
  ''' properties of Outlook Infodesk. The user properties are named so that the mapping grid finds
  ''' their master data lists (AdrIndexN and IndexN give IndexN, AdrFeldN gives AdrFieldN,
  ''' …Zustaendig gives Users, …Taetigkeiten gives Workings, Subject gives Subjects).
  ''' </summary>
  Public Class ItemPropList

    Private Shared ReadOnly ContactProperties As String() = {
      "Title", "FirstName", "MiddleName", "LastName", "Suffix", "FullName", "NickName", "Initials",
      "CompanyName", "Department", "JobTitle", "Profession", "ManagerName", "AssistantName",
      "Email1Address", "Email2Address", "Email3Address", "WebPage",
      "BusinessTelephoneNumber", "Business2TelephoneNumber", "BusinessFaxNumber",
      "MobileTelephoneNumber", "HomeTelephoneNumber", "HomeFaxNumber", "OtherTelephoneNumber",
      "BusinessAddressStreet", "BusinessAddressPostalCode", "BusinessAddressCity",
      "BusinessAddressState", "BusinessAddressCountry", "BusinessAddressPostOfficeBox",
      "HomeAddressStreet", "HomeAddressPostalCode", "HomeAddressCity", "HomeAddressState",
      "HomeAddressCountry", "Birthday", "Anniversary", "Spouse", "Language", "CustomerID",
      "Account", "Categories", "Body"}

    Private Shared ReadOnly ContactReadOnlyProperties As String() = {
      "EntryID", "CreationTime", "LastModificationTime", "Email1DisplayName", "Size"}

    Private Shared ReadOnly TaskProperties As String() = {
      "Subject", "Body", "Categories", "StartDate", "DueDate", "Status", "Importance",
      "PercentComplete", "Owner", "ReminderSet", "ReminderTime", "TotalWork", "ActualWork",
      "Mileage", "BillingInformation", "Companies", "ContactNames"}

    Private Shared ReadOnly TaskReadOnlyProperties As String() = {
      "EntryID", "CreationTime", "LastModificationTime", "Size"}

    Public Shared Function GetContactMapping() As ICollection(Of MappingItem)
      Dim list = ContactProperties.Select(Function(n) New MappingItem(n)).ToList()
      list.AddRange(Enumerable.Range(1, Configuration.Config.DocumentConfig.IndexCount).Select(Function(i) New MappingItem($"AdrIndex{i}")))
      list.AddRange(Enumerable.Range(1, Configuration.Config.AdrFeldBezAndUser.AdrFeldBezCount).Select(Function(i) New MappingItem($"AdrFeld{i}")))
      list.Add(New MappingItem("AdrZustaendig"))
      list.AddRange(ContactReadOnlyProperties.Select(Function(n) New MappingItem(n, True)))
      Return list
    End Function

    Public Shared Function GetTaskMapping() As ICollection(Of MappingItem)
      Dim list = TaskProperties.Select(Function(n) New MappingItem(n)).ToList()
      list.AddRange(Enumerable.Range(1, Configuration.Config.DocumentConfig.IndexCount).Select(Function(i) New MappingItem($"Index{i}")))
      list.Add(New MappingItem("VorgangZustaendig"))
      list.Add(New MappingItem("VorgangTaetigkeiten"))
      list.AddRange(TaskReadOnlyProperties.Select(Function(n) New MappingItem(n, True)))
      Return list
    End Function

  End Class
End Namespace
