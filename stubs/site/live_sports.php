<html><body><p>Stub site: live sports</p></body></html>
