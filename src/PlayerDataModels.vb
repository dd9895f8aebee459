' Describes the character data response read with Newtonsoft.Json: identity, play time and
' position at the top level, with nested metrics, resources, containers and loadout. Each member
' binds by the key string in its JsonProperty, so a property can be renamed freely but changing a
' key string stops that value from binding.
Imports Newtonsoft.Json

Public Class CharacterDataResponse
    <JsonProperty("success")> Public Property Success As Boolean
    <JsonProperty("characterId")> Public Property CharacterId As String
    <JsonProperty("characterName")> Public Property CharacterName As String
    <JsonProperty("playTime")> Public Property PlayTime As Integer
    <JsonProperty("position")> Public Property Position As PositionCoords
    <JsonProperty("rawPosition")> Public Property RawPosition As List(Of Double)
    <JsonProperty("metrics")> Public Property Metrics As CharacterMetrics
    <JsonProperty("resources")> Public Property Resources As CharacterResources
    ''' <summary>
    ''' Keyed by string as sent in the JSON; each ContainerSlot can itself nest more items.
    ''' </summary>
    <JsonProperty("containers")> Public Property Containers As Dictionary(Of String, ContainerSlot)
    <JsonProperty("loadout")> Public Property Loadout As Dictionary(Of String, InventoryItem)
    ' (Error handling)
    <JsonProperty("error")> Public Property ErrorMessage As String
End Class

Public Class PositionCoords
    <JsonProperty("x")> Public Property X As Double
    <JsonProperty("y")> Public Property Y As Double
    <JsonProperty("z")> Public Property Z As Double
    <JsonProperty("w")> Public Property W As Double
End Class

Public Class CharacterMetrics
    <JsonProperty("zombiesKilled")> Public Property ZombiesKilled As Integer
    <JsonProperty("wildlifeKilled")> Public Property WildlifeKilled As Integer
    <JsonProperty("recipesDiscovered")> Public Property RecipesDiscovered As Integer
    ''' <summary>
    ''' Declared Long, so values above Integer.MaxValue still fit.
    ''' </summary>
    <JsonProperty("startedSurvivingTP")> Public Property StartedSurvivingTP As Long
    <JsonProperty("vehiclesDestroyed")> Public Property VehiclesDestroyed As Integer
    <JsonProperty("playersKilled")> Public Property PlayersKilled As Integer
End Class

Public Class CharacterResources
    ' Keys are resource IDs
    <JsonProperty("1")> Public HealthText As Integer
    <JsonProperty("4")> Public HungerText As Integer
    <JsonProperty("5")> Public Property Hydration As Integer
    <JsonProperty("6")> Public Property Stamina As Integer
    <JsonProperty("12")> Public Property Virus As Integer
    <JsonProperty("21")> Public Property Bleeding As Integer
    <JsonProperty("22")> Public Property Comfort As Integer
    <JsonProperty("68")> Public Property Toxicity As Integer

End Class
