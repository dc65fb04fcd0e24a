''' <summary>
''' The kind of a customer's phone number. CustomersBO keeps it as an Integer in
''' cust_PhoneDayType and cust_PhoneNightType; the phone-type drop-downs and the customer browse
''' search list these names.
''' </summary>
Public Enum PhoneType As Integer
    Home = 0
    Work = 1
    Mobile = 2
    Fax = 3
    Other = 4
End Enum
