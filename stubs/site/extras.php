<html><body><p>Stub site: extras</p></body></html>
