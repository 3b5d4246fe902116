-- Symbol changes, in neq.sdf: the columns of the Changes TableAdapter.
CREATE TABLE Changes (
    Company NVARCHAR(256) NOT NULL,
    OldSymbol NVARCHAR(10) NOT NULL,
    NewSymbol NVARCHAR(10) NOT NULL,
    ApplicableFrom DATETIME NOT NULL,
    Effect BIT NOT NULL,
    PRIMARY KEY (OldSymbol, NewSymbol, ApplicableFrom)
);
