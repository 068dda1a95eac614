# Stand-in for the maker's services on localhost:8089: the error service (POST /errori,
# answered Y) and the activation service (any other POST), which refuses every licence.
from http.server import BaseHTTPRequestHandler, HTTPServer

RIFIUTO = b'<s:Envelope xmlns:s="http://schemas.xmlsoap.org/soap/envelope/"><s:Body><VerificaLicenzaResponse><VerificaLicenzaResult>false</VerificaLicenzaResult></VerificaLicenzaResponse></s:Body></s:Envelope>'


class Servizi(BaseHTTPRequestHandler):
    def do_POST(self):
        testo = self.rfile.read(int(self.headers['Content-Length'])).decode()
        self.send_response(200)
        self.send_header('Content-Type', 'text/xml')
        self.end_headers()
        if self.path == '/errori':
            print(testo, flush=True)
            self.wfile.write(b'Y')
        else:
            self.wfile.write(RIFIUTO)


HTTPServer(('localhost', 8089), Servizi).serve_forever()
