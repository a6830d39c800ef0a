<!-- Stand-in page of the stub site. -->
<html><body><p>Stub site: videos</p></body></html>
