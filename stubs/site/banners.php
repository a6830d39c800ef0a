<html><body><p>Stub site: banners</p></body></html>
