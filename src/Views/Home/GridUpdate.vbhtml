@Html.Partial("Index")
