<!DOCTYPE html>
<html>
<head><title>Error</title></head>
<body><p>The record you asked for was not found.</p></body>
</html>
