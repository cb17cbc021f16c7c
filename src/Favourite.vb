' Holds a display name and a URL together with a list of nested Favourite objects, and persists
' the whole object as XML in a fixed file in the application's startup folder. Callers add entries
' with DoAddFavourite, write the instance with DoSaveFavourites and rebuild one with the shared
' DoLoadFavourites. Save returns False and load returns Nothing when they fail.
Imports System.IO
Imports System.Xml.Serialization

Public Class Favourite

    'Favourite Class is used for File/Bookmark Serialization
    'Holds the Saved Favourites Object
    Private theDisplayName As String = String.Empty, theLink As String = String.Empty
    Private theFavourites As List(Of Favourite) = New List(Of Favourite)

    Public ReadOnly Property TheFavouriteCollection() As List(Of Favourite)
        Get
            Return theFavourites
        End Get
    End Property

    Public Property TheURL() As String
        Get
            Return theLink
        End Get
        Set(ByVal value As String)
            theLink = value
        End Set
    End Property

    Public Property TheUrlDescription() As String
        Get
            Return theDisplayName
        End Get
        Set(ByVal value As String)
            theDisplayName = value
        End Set
    End Property

    Public Sub New(ByVal displayName As String, ByVal url As String)
        theDisplayName = displayName
        theLink = url
    End Sub

    ''' <summary>
    ''' XmlSerializer needs a parameterless constructor to create each Favourite while
    ''' deserializing.
    ''' </summary>
    Public Sub New()
        'in case we call a blank constructor
    End Sub

    Public Sub DoNothing()
    End Sub

    Public Sub DoAddFavourite(ByVal theNewFav As Favourite)
        theFavourites.Add(theNewFav)
    End Sub

    Public Function DoSaveFavourites() As Boolean
        Dim objectTypes(0) As Type
        ' Extra type handed to the serializer; the load code builds the same setup so both sides
        ' match.
        objectTypes(0) = GetType(List(Of Favourite))

        Try
            Dim xs As XmlSerializer = New XmlSerializer(GetType(Favourite), objectTypes)
            'Open/Create the favourites file
            Dim sr As StreamWriter = New StreamWriter(Application.StartupPath & "\theFavouritesSaved.xml")
            ' The root written is this instance, so its own name and link are saved along with
            ' each nested favourite.
            xs.Serialize(sr, Me)
            sr.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Function DoLoadFavourites() As Favourite
        If File.Exists(Application.StartupPath & "\theFavouritesSaved.xml") Then
            Dim objectTypes(0) As Type
            objectTypes(0) = GetType(List(Of Favourite))

            Try
                'Open the favourites file
                Dim xs As XmlSerializer = New XmlSerializer(GetType(Favourite), objectTypes)
                Using sr As StreamReader = New StreamReader(Application.StartupPath & "\theFavouritesSaved.xml")
                    Return CType(xs.Deserialize(sr), Favourite)
                End Using
            Catch ex As Exception
                ' A read or parse failure gives the same Nothing as a missing file, so callers
                ' must check for it.
                Return Nothing
            End Try
        End If
        Return Nothing
    End Function
End Class
