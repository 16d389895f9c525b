<!-- Stand-in for the vendor's evaluation-key request page, served by the update-server stand-in. It holds no key and sends none. -->
<html><body>Your request for an evaluation key has been received.</body></html>
