<!-- Stand-in for the access-control web application's page, served by python3's http.server. -->
<html><body><p>MT_Portable</p><input type="text"></body></html>
