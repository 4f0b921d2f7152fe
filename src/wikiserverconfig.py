# Einstellungen des Wiki-Servers; WikiBrowser liest hostname und port.
hostname = 'localhost'
port = 8080
