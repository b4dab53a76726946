Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AmazonApi
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Enum Condition
        
        '''<remarks/>
        All
        
        '''<remarks/>
        [New]
        
        '''<remarks/>
        Used
        
        '''<remarks/>
        Collectible
        
        '''<remarks/>
        Refurbished
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Enum AudienceRating
        
        '''<remarks/>
        G
        
        '''<remarks/>
        PG
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("PG-13")>  _
        PG13
        
        '''<remarks/>
        R
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("NC-17")>  _
        NC17
        
        '''<remarks/>
        NR
        
        '''<remarks/>
        Unrated
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("6")>  _
        Item6
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("12")>  _
        Item12
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("16")>  _
        Item16
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("18")>  _
        Item18
        
        '''<remarks/>
        FamilyViewing
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Enum ListLookupRequestListType
        
        '''<remarks/>
        WishList
        
        '''<remarks/>
        Listmania
        
        '''<remarks/>
        WeddingRegistry
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Enum HelpRequestHelpType
        
        '''<remarks/>
        Operation
        
        '''<remarks/>
        ResponseGroup
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Enum CartModifyRequestItemAction
        
        '''<remarks/>
        MoveToCart
        
        '''<remarks/>
        SaveForLater
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Enum DeliveryMethod
        
        '''<remarks/>
        Ship
        
        '''<remarks/>
        ISPU
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Enum ItemLookupRequestIdType
        
        '''<remarks/>
        ASIN
        
        '''<remarks/>
        UPC
        
        '''<remarks/>
        SKU
        
        '''<remarks/>
        EAN
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Enum ItemSearchRequestAvailability
        
        '''<remarks/>
        Available
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Enum SellerListingLookupRequestIdType
        
        '''<remarks/>
        Exchange
        
        '''<remarks/>
        Listing
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Enum SellerListingSearchRequestOfferStatus
        
        '''<remarks/>
        Open
        
        '''<remarks/>
        Closed
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Enum SellerListingSearchRequestShipOption
        
        '''<remarks/>
        ShipTo
        
        '''<remarks/>
        ShipFrom
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Enum ListListType
        
        '''<remarks/>
        WishList
        
        '''<remarks/>
        WeddingRegistry
        
        '''<remarks/>
        BabyRegistry
        
        '''<remarks/>
        Listmania
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Enum ListSearchRequestListType
        
        '''<remarks/>
        WishList
        
        '''<remarks/>
        WeddingRegistry
        
        '''<remarks/>
        BabyRegistry
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://webservices.amazon.com/AWSECommerceService/2005-10-05")>  _
    Public Enum SimilarityLookupRequestSimilarityType
        
        '''<remarks/>
        Intersection
        
        '''<remarks/>
        Random
    End Enum
    
End Namespace
