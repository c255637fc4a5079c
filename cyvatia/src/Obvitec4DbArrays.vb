Module Obvitec4DbArrays
    ''' <summary>
    ''' Each call builds a new String array and returns it as the untyped Array base, so callers
    ''' never share one instance.
    ''' </summary>
    Function MouldingArray() As Array
        ' "[Supplier No]" alone is bracketed because its name holds a space.
        MouldingArray = New String() {"MolID", "Supplier", "[Supplier No]", "Width", "Price", "Notes", "Waste", "Used", "Stock", "Current", "MolMarkup", "MolBase"}
    End Function
    Function CustomerArray() As Array
        CustomerArray = New String() {"CustID", "Name", "StreetAddress", "City", "PostCode", "Title", "PhoneNumber", "Notes", "Initial", "EMail", "FirstName"}
    End Function
    Function WtArray() As Array
        ' CustID and MolID match the first names in the customer and moulding arrays.
        WtArray = New String() {"WorkTicketID", "InvNum", "CustID", "Cost", "MolID", "Mount", "Glass", "Other", "Rebate", "Notes", "Description", "DateCollected", "DateReceived", "Collected", "Completed", "Quantity", "Mol2ID", "MountCol", "Conservation", "Location"}
    End Function

    ''' <summary>
    ''' MountBd comes first, where the other lists put their ID name.
    ''' </summary>
    Function MountsArray() As Array
        MountsArray = New String() {"MountBd", "Supplier", "SupplierNum", "Colour", "Type"}
    End Function

End Module
