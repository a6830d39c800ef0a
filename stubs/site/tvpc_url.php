<html><body><p>Stub site: tvpc url</p></body></html>
