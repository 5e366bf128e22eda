' Declares plain classes that mirror a paginated JSON response, with each property tied to its
' snake_case key by a Newtonsoft.Json JsonProperty attribute so the serializer can fill or write
' it. Example is the root: it holds an array of Datum records plus one Paginator. Each Datum
' carries nested objects: tables with their TableType, a Customersheet with its social profile,
' marketing flag and opt-ins, a ShiftSlot with its Shift, a Wish and an Actions object. The
' classes hold no logic or shared state, so any order of use works, and values are only as
' consistent as the JSON they came from.
Imports Newtonsoft.Json
''' <summary>
''' The classes are nested in a module, so other code can name them without the Module1 prefix,
''' since VB promotes module members into the containing namespace.
''' </summary>
Module Module1

    ''' <summary>
    ''' Describes a table template. A Table embeds one through its TableType property, next to that
    ''' table's own values.
    ''' </summary>
    Public Class TableType

        <JsonProperty("id")>
        Public Property Id As Integer

        <JsonProperty("width")>
        Public Property Width As Integer

        <JsonProperty("height")>
        Public Property Height As Integer

        ''' <summary>
        ''' DefaultMin and DefaultMax are filled separately from a Table's own Min and Max, and
        ''' nothing here checks that either pair is ordered or that the two pairs agree.
        ''' </summary>
        <JsonProperty("default_min")>
        Public Property DefaultMin As Integer

        <JsonProperty("default_max")>
        Public Property DefaultMax As Integer

        <JsonProperty("guests")>
        Public Property Guests As Integer

        <JsonProperty("shape")>
        Public Property Shape As String

    End Class

    ''' <summary>
    ''' One table attached to a booking, read from a Datum's tables array. Integer fields need a
    ''' JSON number or a numeric string; a JSON null for any of them makes Newtonsoft throw, because
    ''' Integer cannot hold Nothing.
    ''' </summary>
    Public Class Table

        <JsonProperty("id")>
        Public Property Id As Integer

        <JsonProperty("name")>
        Public Property Name As String

        ''' <summary>
        ''' A missing key leaves this at 0, the Integer default, so code cannot tell a missing key
        ''' from a real id of 0.
        ''' </summary>
        <JsonProperty("booking_room_id")>
        Public Property BookingRoomId As Integer

        <JsonProperty("x")>
        Public Property X As Integer

        <JsonProperty("y")>
        Public Property Y As Integer

        <JsonProperty("min")>
        Public Property Min As Integer

        <JsonProperty("max")>
        Public Property Max As Integer

        <JsonProperty("rotation")>
        Public Property Rotation As Integer

        ''' <summary>
        ''' TableTypeId and the nested TableType are mapped from separate keys. Nothing forces
        ''' TableTypeId to equal TableType.Id, and TableType is Nothing when its key is absent or
        ''' null.
        ''' </summary>
        <JsonProperty("table_type_id")>
        Public Property TableTypeId As Integer

        <JsonProperty("table_type")>
        Public Property TableType As TableType

        ''' <summary>
        ''' Kept as an Integer, not a Boolean, so tests must compare numbers, for example IsBookable
        ''' = 1, rather than treat it as a flag.
        ''' </summary>
        <JsonProperty("is_bookable")>
        Public Property IsBookable As Integer

    End Class


    ''' <summary>
    ''' Every URL is typed Object, so Newtonsoft stores whatever token arrives (a JValue for a
    ''' string, null as Nothing). Read it with a cast or ToString, not as a String.
    ''' </summary>
    Public Class SocialProfile

        <JsonProperty("facebook_url")>
        Public Property FacebookUrl As Object

        <JsonProperty("linkedin_url")>
        Public Property LinkedinUrl As Object

        <JsonProperty("instagram_url")>
        Public Property InstagramUrl As Object

        <JsonProperty("twitter_url")>
        Public Property TwitterUrl As Object

    End Class

    ''' <summary>
    ''' Wraps one Boolean, so the serializer needs "marketing_param" to be a JSON object, not a bare
    ''' true or false.
    ''' </summary>
    Public Class MarketingParam

        <JsonProperty("has_review")>
        Public Property HasReview As Boolean

    End Class

    ''' <summary>
    ''' One opt-in entry from a Customersheet's optins array. Its CustomerSheetId is not checked
    ''' against the parent sheet's Id.
    ''' </summary>
    Public Class Optin

        <JsonProperty("customer_sheet_id")>
        Public Property CustomerSheetId As Integer

        <JsonProperty("type")>
        Public Property Type As String

        <JsonProperty("value")>
        Public Property Value As Boolean

        ''' <summary>
        ''' Typed Object, so no date parsing is forced here, unlike the Date-typed CreatedAt on
        ''' Customersheet.
        ''' </summary>
        <JsonProperty("created_at")>
        Public Property CreatedAt As Object

    End Class

    ''' <summary>
    ''' Customer record nested inside each Datum. Many fields are Object because their JSON type is
    ''' not fixed here, so they come back as Newtonsoft tokens or Nothing and must be converted
    ''' before use.
    ''' </summary>
    Public Class Customersheet

        <JsonProperty("id")>
        Public Property Id As Integer

        <JsonProperty("owner_id")>
        Public Property OwnerId As Integer

        <JsonProperty("restaurant_id")>
        Public Property RestaurantId As Integer

        <JsonProperty("account_id")>
        Public Property AccountId As Integer

        ''' <summary>
        ''' CustomerSocialId and CustomerCompanyId are Object, while the other ids on this class are
        ''' Integer, so these two also accept null without throwing.
        ''' </summary>
        <JsonProperty("customer_social_id")>
        Public Property CustomerSocialId As Object

        <JsonProperty("customer_company_id")>
        Public Property CustomerCompanyId As Object

        <JsonProperty("lastname")>
        Public Property Lastname As String

        <JsonProperty("firstname")>
        Public Property Firstname As String

        <JsonProperty("civility")>
        Public Property Civility As String

        <JsonProperty("email")>
        Public Property Email As String

        <JsonProperty("phone")>
        Public Property Phone As String

        <JsonProperty("professional_email")>
        Public Property ProfessionalEmail As Object

        <JsonProperty("professional_phone")>
        Public Property ProfessionalPhone As Object

        <JsonProperty("birthdate")>
        Public Property Birthdate As Object

        <JsonProperty("address")>
        Public Property Address As Object

        <JsonProperty("city")>
        Public Property City As Object

        <JsonProperty("zip")>
        Public Property Zip As Object

        <JsonProperty("country")>
        Public Property Country As String

        <JsonProperty("lang")>
        Public Property Lang As String

        <JsonProperty("membershipnum")>
        Public Property Membershipnum As Object

        ''' <summary>
        ''' These flags are Integer, while Unsubscribed below is Boolean. Each field must be read by
        ''' its own declared type.
        ''' </summary>
        <JsonProperty("vip")>
        Public Property Vip As Integer

        <JsonProperty("has_no_show")>
        Public Property HasNoShow As Integer

        <JsonProperty("is_new")>
        Public Property IsNew As Integer

        <JsonProperty("is_blacklisted")>
        Public Property IsBlacklisted As Integer

        <JsonProperty("status")>
        Public Property Status As String

        <JsonProperty("retention_rate_label")>
        Public Property RetentionRateLabel As Object

        <JsonProperty("retention_rate")>
        Public Property RetentionRate As Integer

        <JsonProperty("allergies")>
        Public Property Allergies As Object

        <JsonProperty("comment")>
        Public Property Comment As Object

        <JsonProperty("unsubscribed")>
        Public Property Unsubscribed As Boolean

        <JsonProperty("imported_nb_bookings")>
        Public Property ImportedNbBookings As Integer

        <JsonProperty("non_duplicate_with")>
        Public Property NonDuplicateWith As Object

        ''' <summary>
        ''' Date fields need a JSON string or date the serializer can parse. A null or an
        ''' unparseable value raises a serialization error, because Date cannot hold Nothing.
        ''' </summary>
        <JsonProperty("created_at")>
        Public Property CreatedAt As Date

        <JsonProperty("updated_at")>
        Public Property UpdatedAt As Date

        <JsonProperty("deleted_at")>
        Public Property DeletedAt As Object

        <JsonProperty("company")>
        Public Property Company As Object

        <JsonProperty("social_profile")>
        Public Property SocialProfile As SocialProfile

        <JsonProperty("marketing_param")>
        Public Property MarketingParam As MarketingParam

        ''' <summary>
        ''' The JSON array becomes a .NET array. A null or missing key leaves Nothing, so check for
        ''' it before looping.
        ''' </summary>
        <JsonProperty("optins")>
        Public Property Optins As Optin()

    End Class

    ''' <summary>
    ''' Only an id and a name are kept. Any other keys in the JSON "shift" object are skipped, since
    ''' Newtonsoft ignores unmatched members by default.
    ''' </summary>
    Public Class Shift

        <JsonProperty("id")>
        Public Property Id As Integer

        <JsonProperty("name")>
        Public Property Name As String

    End Class

    ''' <summary>
    ''' A booking's slot, with its parent Shift nested inside. SlotId and Id come from separate keys
    ''' and are not cross-checked.
    ''' </summary>
    Public Class ShiftSlot

        <JsonProperty("name")>
        Public Property Name As String

        <JsonProperty("slot_name")>
        Public Property SlotName As String

        <JsonProperty("slot_id")>
        Public Property SlotId As Integer

        ''' <summary>
        ''' Whole minutes, read as given. Nothing here validates the range or rejects zero.
        ''' </summary>
        <JsonProperty("interval_in_minutes")>
        Public Property IntervalInMinutes As Integer

        <JsonProperty("id")>
        Public Property Id As Integer

        <JsonProperty("shift")>
        Public Property Shift As Shift

    End Class

    ''' <summary>
    ''' Links back to a booking through BookingId. That id is not compared with the enclosing
    ''' Datum's Id.
    ''' </summary>
    Public Class Wish

        <JsonProperty("booking_id")>
        Public Property BookingId As Integer

        ''' <summary>
        ''' Object, so a null room is allowed here, unlike the Integer BookingRoomId on Table.
        ''' </summary>
        <JsonProperty("booking_room_id")>
        Public Property BookingRoomId As Object

    End Class

    ''' <summary>
    ''' Holds one Boolean read from the booking's "actions" object.
    ''' </summary>
    Public Class Actions

        <JsonProperty("is_rollbackable")>
        Public Property IsRollbackable As Boolean

    End Class

    ''' <summary>
    ''' One booking record from the Example's data array. Scalar fields come straight from JSON, and
    ''' the nested classes above are filled from their matching sub-objects.
    ''' </summary>
    Public Class Datum

        <JsonProperty("id")>
        Public Property Id As Integer

        <JsonProperty("type")>
        Public Property Type As String

        <JsonProperty("partner_id")>
        Public Property PartnerId As String

        <JsonProperty("reservation_type")>
        Public Property ReservationType As String

        <JsonProperty("restaurant_id")>
        Public Property RestaurantId As Integer

        <JsonProperty("resto_id")>
        Public Property RestoId As Integer

        <JsonProperty("resto_name")>
        Public Property RestoName As String

        ''' <summary>
        ''' Square brackets let To be used as a property name, because it is a VB keyword. The JSON
        ''' key itself stays "to".
        ''' </summary>
        <JsonProperty("to")>
        Public Property [To] As String

        ''' <summary>
        ''' Day, Time, Date and ShiftDate stay String, so their text is kept exactly as sent and no
        ''' date parsing or time-zone conversion happens on them.
        ''' </summary>
        <JsonProperty("day")>
        Public Property Day As String

        <JsonProperty("time")>
        Public Property Time As String

        <JsonProperty("nb_guests")>
        Public Property NbGuests As Integer

        ''' <summary>
        ''' Object lets "slots_count" arrive as a number, a string or null without a type error.
        ''' </summary>
        <JsonProperty("slots_count")>
        Public Property SlotsCount As Object

        <JsonProperty("civility")>
        Public Property Civility As String

        <JsonProperty("firstname")>
        Public Property Firstname As String

        <JsonProperty("lastname")>
        Public Property Lastname As String

        <JsonProperty("country")>
        Public Property Country As String

        <JsonProperty("phone_number")>
        Public Property PhoneNumber As String

        <JsonProperty("email")>
        Public Property Email As String

        <JsonProperty("comment")>
        Public Property Comment As Object

        <JsonProperty("private_comment")>
        Public Property PrivateComment As Object

        <JsonProperty("allergies")>
        Public Property Allergies As Object

        <JsonProperty("cancel_reason_id")>
        Public Property CancelReasonId As Object

        <JsonProperty("zip")>
        Public Property Zip As Object

        <JsonProperty("lang")>
        Public Property Lang As String

        <JsonProperty("moment")>
        Public Property Moment As Object

        <JsonProperty("type_client")>
        Public Property TypeClient As Object

        <JsonProperty("type_event")>
        Public Property TypeEvent As Object

        <JsonProperty("budget")>
        Public Property Budget As Object

        ''' <summary>
        ''' Brackets escape the Date keyword. This property holds the raw string, while CreatedAt
        ''' and the other Date-typed fields are parsed.
        ''' </summary>
        <JsonProperty("date")>
        Public Property [Date] As String

        <JsonProperty("status")>
        Public Property Status As String

        <JsonProperty("reply_date")>
        Public Property ReplyDate As Object

        <JsonProperty("treatment")>
        Public Property Treatment As String

        <JsonProperty("url")>
        Public Property Url As Object

        ''' <summary>
        ''' Integer flags such as this one sit next to Boolean ones like IsLocked, so each must be
        ''' tested by its own declared type.
        ''' </summary>
        <JsonProperty("is_walk_in")>
        Public Property IsWalkIn As Integer

        <JsonProperty("waiting_list_for")>
        Public Property WaitingListFor As Object

        <JsonProperty("is_reconfirmed")>
        Public Property IsReconfirmed As Integer

        <JsonProperty("is_canceled_late")>
        Public Property IsCanceledLate As Integer

        <JsonProperty("waiting_reconfirmation")>
        Public Property WaitingReconfirmation As Object

        ''' <summary>
        ''' A Boolean property takes a JSON true or false. A JSON null here raises a serialization
        ''' error, as with the Integer and Date fields.
        ''' </summary>
        <JsonProperty("is_locked")>
        Public Property IsLocked As Boolean

        <JsonProperty("is_not_destockable")>
        Public Property IsNotDestockable As Boolean

        <JsonProperty("is_virtual_menu_sent")>
        Public Property IsVirtualMenuSent As Integer

        <JsonProperty("review")>
        Public Property Review As Object

        <JsonProperty("review_reminder")>
        Public Property ReviewReminder As Integer

        <JsonProperty("unsubscribed")>
        Public Property Unsubscribed As Integer

        <JsonProperty("attendance_customer")>
        Public Property AttendanceCustomer As Integer

        <JsonProperty("customer_sheet_id")>
        Public Property CustomerSheetId As Integer

        <JsonProperty("customersheetsid")>
        Public Property Customersheetsid As Object

        <JsonProperty("waiter_id")>
        Public Property WaiterId As Object

        <JsonProperty("custom_field")>
        Public Property CustomField As Object

        <JsonProperty("prescriber_id")>
        Public Property PrescriberId As Object

        <JsonProperty("is_risky")>
        Public Property IsRisky As Boolean

        <JsonProperty("is_safe")>
        Public Property IsSafe As Boolean

        ''' <summary>
        ''' Non-nullable Date, so the key must hold a parseable value. When the key is absent the
        ''' property is left at Date.MinValue.
        ''' </summary>
        <JsonProperty("status_updated_at")>
        Public Property StatusUpdatedAt As Date

        <JsonProperty("created_at")>
        Public Property CreatedAt As Date

        <JsonProperty("updated_at")>
        Public Property UpdatedAt As Date

        <JsonProperty("shift_slot_id")>
        Public Property ShiftSlotId As Integer

        <JsonProperty("source_id")>
        Public Property SourceId As Integer

        <JsonProperty("shift_date")>
        Public Property ShiftDate As String

        <JsonProperty("waiting_inside_for")>
        Public Property WaitingInsideFor As Object

        <JsonProperty("seated_substatus")>
        Public Property SeatedSubstatus As Object

        <JsonProperty("phase")>
        Public Property Phase As String

        ''' <summary>
        ''' Tables of the booking in JSON order. Nothing when the key is missing or null, and an
        ''' empty array when the JSON array is empty.
        ''' </summary>
        <JsonProperty("tables")>
        Public Property Tables As Table()

        ''' <summary>
        ''' Object() arrays hold raw Newtonsoft tokens per element, such as JObject, so each item
        ''' must be cast or queried before use.
        ''' </summary>
        <JsonProperty("messages")>
        Public Property Messages As Object()

        <JsonProperty("charge")>
        Public Property Charge As Object

        ''' <summary>
        ''' Nested customer record. Its Id is not checked against CustomerSheetId above.
        ''' </summary>
        <JsonProperty("customersheet")>
        Public Property Customersheet As Customersheet

        <JsonProperty("booking_publishers")>
        Public Property BookingPublishers As Object()

        <JsonProperty("booking_offers")>
        Public Property BookingOffers As Object()

        ''' <summary>
        ''' Full slot object, filled alongside the scalar ShiftSlotId. The two are not forced to
        ''' match.
        ''' </summary>
        <JsonProperty("shift_slot")>
        Public Property ShiftSlot As ShiftSlot

        <JsonProperty("waiter")>
        Public Property Waiter As Object

        <JsonProperty("prescriber")>
        Public Property Prescriber As Object

        <JsonProperty("voucher")>
        Public Property Voucher As Object

        <JsonProperty("files")>
        Public Property Files As Object()

        <JsonProperty("cancel_reason")>
        Public Property CancelReason As Object

        <JsonProperty("wish")>
        Public Property Wish As Wish

        <JsonProperty("actions")>
        Public Property Actions As Actions

        <JsonProperty("charge_askable")>
        Public Property ChargeAskable As Boolean

    End Class

    ''' <summary>
    ''' Paging figures for the response, copied from JSON with no checks, such as CurrentPage not
    ''' exceeding TotalPages or Count not exceeding Limit.
    ''' </summary>
    Public Class Paginator

        <JsonProperty("total")>
        Public Property Total As Integer

        <JsonProperty("count")>
        Public Property Count As Integer

        <JsonProperty("limit")>
        Public Property Limit As Integer

        <JsonProperty("current_page")>
        Public Property CurrentPage As Integer

        <JsonProperty("total_pages")>
        Public Property TotalPages As Integer

        ''' <summary>
        ''' NextPage and PreviousPage are Object, so a null on the first or last page arrives as
        ''' Nothing instead of causing an error.
        ''' </summary>
        <JsonProperty("next_page")>
        Public Property NextPage As Object

        <JsonProperty("previous_page")>
        Public Property PreviousPage As Object

    End Class

    ''' <summary>
    ''' Root type to pass to the serializer for the whole response. Data is Nothing if the key is
    ''' missing, so test it before reading Length.
    ''' </summary>
    Public Class Example

        <JsonProperty("data")>
        Public Property Data As Datum()

        <JsonProperty("paginator")>
        Public Property Paginator As Paginator

    End Class

End Module
