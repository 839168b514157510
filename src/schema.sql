-- AP302's tables: the report's time slots and the checks it sums.
CREATE TABLE RPTTIMESET (
    ListNo      INTEGER PRIMARY KEY,
    RptTimeName TEXT NOT NULL,
    TimeB       TEXT NOT NULL,  -- 'HH:mm', in the slot
    TimeE       TEXT NOT NULL,  -- 'HH:mm', the first minute past it
    Remark      TEXT
);

-- One row a check.
CREATE TABLE SALECHECK (
    OpDate    TEXT NOT NULL,    -- business date 'yyyy-MM-dd'
    CheckTime TEXT NOT NULL,    -- 'HH:mm'
    SaleAmt   NUMERIC NOT NULL, -- gross
    NetAmt    NUMERIC NOT NULL, -- net
    CustCount INTEGER NOT NULL  -- guests
);
