@Html.Partial("Order")
