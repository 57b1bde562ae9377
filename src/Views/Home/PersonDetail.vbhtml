@ModelType IEnumerable(Of Person)
@For Each p In Model
    @<dl><dt>ID</dt><dd>@p.ID</dd><dt>Name</dt><dd>@p.Name</dd><dt>Country</dt><dd>@p.Country</dd></dl>
Next
