<html><body><p>Stub site: videos</p></body></html>
