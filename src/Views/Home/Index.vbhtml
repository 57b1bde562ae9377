@ModelType IEnumerable(Of Person)
<table>
    <tr><th>ID</th><th>Name</th><th>Country</th></tr>
    @For Each p In Model
        @<tr><td>@p.ID</td><td>@p.Name</td><td>@p.Country</td></tr>
    Next
</table>
