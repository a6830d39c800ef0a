<!-- Stand-in page of the stub site. -->
<html><body><p>Stub site: tvpc url</p></body></html>
