<p>@ViewData("Message")</p>
