// Stand-in for the update server updates.example: serves the files of updates/ beside it over
// plain HTTP on 127.0.0.1 port 80, so that http://updates.example/soversion.txt reaches it
// through the host-name mapping made by with-standins.
const http = require('http');
const fs = require('fs');
const path = require('path');

http.createServer((req, res) => {
  fs.readFile(path.join(__dirname, 'updates', path.basename(req.url)), (err, data) => {
    res.writeHead(err ? 404 : 200, { 'Content-Type': 'text/plain' });
    res.end(err ? 'Not Found' : data);
  });
}).listen(80, '127.0.0.1');
