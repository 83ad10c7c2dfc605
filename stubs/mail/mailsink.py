# Stands in for the school's mail server (the "Provider" default, SMTP on port 25): takes every
# message and keeps each one, as sent, in a file <time>.eml in the folder named.
# python3 mailsink.py FOLDER [HOST [PORT]]   (defaults 127.0.0.1 25)
import os, socketserver, sys, time


class Smtp(socketserver.StreamRequestHandler):
    def say(self, s):
        self.wfile.write(s.encode() + b'\r\n')

    def handle(self):
        self.say('220 mail sink')
        for line in self.rfile:
            verb = line[:4].upper()
            if verb == b'DATA':
                self.say('354 end with .')
                lines = []
                for line in self.rfile:
                    if line.rstrip(b'\r\n') == b'.':
                        break
                    lines.append(line[1:] if line.startswith(b'.') else line)
                with open(os.path.join(sys.argv[1], '%d.eml' % time.time_ns()), 'wb') as f:
                    f.writelines(lines)
                self.say('250 kept')
            elif verb == b'QUIT':
                return self.say('221 bye')
            else:
                self.say('250 ok')


os.makedirs(sys.argv[1], exist_ok=True)
socketserver.TCPServer.allow_reuse_address = True
socketserver.ThreadingTCPServer((sys.argv[2] if len(sys.argv) > 2 else '127.0.0.1',
                                int(sys.argv[3]) if len(sys.argv) > 3 else 25), Smtp).serve_forever()
