' Holds one container slot read with Newtonsoft.Json, with each property bound to its JSON key by
' JsonProperty; besides its own item, a slot can carry more items keyed by string.
Imports Newtonsoft.Json

Public Class ContainerSlot
    <JsonProperty("itemDefinitionId")> Public Property ItemDefinitionId As Integer
    <JsonProperty("slotId")> Public Property SlotId As Integer
    <JsonProperty("itemGuid")> Public Property ItemGuid As String
    <JsonProperty("containerGuid")> Public Property ContainerGuid As String
    <JsonProperty("currentDurability")> Public Property CurrentDurability As Integer
    <JsonProperty("stackCount")> Public Property StackCount As Integer
    <JsonProperty("weapon")> Public Property Weapon As WeaponData
    <JsonProperty("loadoutItemOwnerGuid")> Public Property LoadoutItemOwnerGuid As String
    <JsonProperty("containerDefinitionId")> Public Property ContainerDefinitionId As Integer

    ''' <summary>
    ''' Stays Nothing when the JSON omits the items key, so check it before iterating.
    ''' </summary>
    <JsonProperty("items")> Public Property Items As Dictionary(Of String, InventoryItem)

End Class
