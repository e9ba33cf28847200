// Stand-in for the mail server smtp.live.com: the npm package smtp-server on 127.0.0.1 port 587
// with STARTTLS, using the certificate for smtp.live.com that with-standins makes from its
// stand-in CA. It accepts any login and writes each message, as received, to a file in
// $STANDIN_MAIL_DIR.
const { SMTPServer } = require('smtp-server');
const fs = require('fs');
const path = require('path');

const build = path.join(__dirname, '.build');
new SMTPServer({
  key: fs.readFileSync(path.join(build, 'smtp.key')),
  cert: fs.readFileSync(path.join(build, 'smtp.crt')),
  minVersion: 'TLSv1',
  ciphers: 'DEFAULT:@SECLEVEL=0',
  onAuth(auth, session, callback) {
    callback(null, { user: auth.username });
  },
  onData(stream, session, callback) {
    const chunks = [];
    stream.on('data', (chunk) => chunks.push(chunk));
    stream.on('end', () => {
      fs.writeFileSync(path.join(process.env.STANDIN_MAIL_DIR, `${Date.now()}-${session.id}.eml`), Buffer.concat(chunks));
      callback();
    });
  },
}).listen(587, '127.0.0.1');
