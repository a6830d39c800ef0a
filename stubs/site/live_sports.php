<!-- Stand-in page of the stub site. -->
<html><body><p>Stub site: live sports</p></body></html>
