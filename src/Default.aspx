<%@ Page Inherits="LightSwitchApplication._Default" %>
<!DOCTYPE html>
<html>
<head>
  <meta charset="utf-8" />
  <title>Events</title>
</head>
<body>
  <p>The scheduler API is under /api/Schedule and the data service at /EventsData.svc.</p>
</body>
</html>
