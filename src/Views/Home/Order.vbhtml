@ModelType IEnumerable(Of OrderDetail)
<table>
    <tr><th>ID</th><th>OrderID</th><th>Style</th><th>StyleName</th><th>Hand</th><th>Height</th><th>Width</th><th>Quantity</th><th>MatchingBack</th><th>SqFt</th><th>TotalPrice</th></tr>
    @For Each o In Model
        @<tr><td>@o.ID</td><td>@o.OrderID</td><td>@o.Style</td><td>@o.StyleName</td><td>@o.Hand</td><td>@o.Height</td><td>@o.Width</td><td>@o.Quantity</td><td>@o.MatchingBackFormatted</td><td>@o.SqFt</td><td>@o.TotalPrice</td></tr>
    Next
</table>
