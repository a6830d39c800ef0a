<!-- Stand-in page of the stub site. -->
<html><body><p>Stub site: banners</p></body></html>
