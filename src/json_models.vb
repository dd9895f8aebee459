' Plain data classes that Newtonsoft.Json maps to the camelCase JSON keys named in each
' JsonProperty attribute. Nested objects follow the JSON shape: an inventory item holds a weapon
' object, a check response holds a list of achievements, and a feed holds a list of assets.
Imports Newtonsoft.Json
Imports System.Collections.Generic

Public Class InventoryItem
    ''' <summary>
    ''' ID of the item definition table
    ''' </summary>
    <JsonProperty("itemDefinitionId")>
    Public Property ItemDefinitionId As Integer

    ''' <summary>
    ''' The inventory slot where the item resides
    ''' </summary>
    <JsonProperty("slotId")>
    Public Property SlotId As Integer

    <JsonProperty("itemGuid")>
    Public Property ItemGuid As String

    <JsonProperty("containerGuid")>
    Public Property ContainerGuid As String

    <JsonProperty("currentDurability")>
    Public Property CurrentDurability As Double

    <JsonProperty("stackCount")>
    Public Property StackCount As Integer

    ''' <summary>
    ''' Stays Nothing when the JSON has no "weapon" key, so check it before reading AmmoCount.
    ''' </summary>
    <JsonProperty("weapon")>
    Public Property Weapon As WeaponData
End Class

Public Class WeaponData
    <JsonProperty("ammoCount")>
    Public Property AmmoCount As Integer
End Class

''' <summary>
''' Same three keys as PlayerAchievementDto, without "seen" and "reward".
''' </summary>
Public Class AchievementItem
    <JsonProperty("title")> Public Property Title As String
    <JsonProperty("progress")> Public Property Progress As Integer
    <JsonProperty("completed")> Public Property Completed As Boolean
End Class

Public Class AchievementCheckResponse
    <JsonProperty("success")> Public Property Success As Boolean
    <JsonProperty("characterId")> Public Property CharacterId As String
    <JsonProperty("achievements")> Public Property Achievements As List(Of PlayerAchievementDto)
    ''' <summary>
    ''' Filled from the JSON key "error"; it stays Nothing when that key is absent.
    ''' </summary>
    <JsonProperty("error")> Public Property ErrorMessage As String
End Class

Public Class PlayerAchievementDto
    <JsonProperty("title")> Public Property Title As String
    <JsonProperty("progress")> Public Property Progress As Integer
    <JsonProperty("completed")> Public Property Completed As Boolean
    <JsonProperty("seen")> Public Property Seen As Boolean
    <JsonProperty("reward")> Public Property Reward As String
End Class

Public Class GameFeed
    ''' <summary>
    ''' Stays Nothing if the feed lacks an "assets" key, so check it before iterating.
    ''' </summary>
    <JsonProperty("assets")> Public Property Assets As List(Of GameAsset)
End Class

Public Class GameAsset
    <JsonProperty("version")> Public Property Version As String
    <JsonProperty("filename")> Public Property Filename As String
    <JsonProperty("url")> Public Property Url As String
    <JsonProperty("hash")> Public Property Hash As String
End Class
