<!-- Stand-in page of the stub site. -->
<html><body><p>Stub site: extras</p></body></html>
